' Holds the f0, CTF1 and CTF2 parameters of one resonator as Doubles, which the JSON serializer
' skips, and exposes each one again as a string property for JSON. The string getters format the
' Double and force a dot as the decimal separator. The string setters convert the text back
' through Core.Tools.StrToDouble.
Imports System.ComponentModel
Imports System.Web.Script.Serialization

<Serializable()>
Public Class Resonator

#Region "Construction/destruction"
    ''' <summary>
    ''' Constructor
    ''' </summary>
    Public Sub New()
    End Sub
#End Region

#Region "Exchange format properties"

    <Description("Get or set the f0 parameter of the resonator (Hz) in string form for JSon serialization of number in scientific format.")>
    Public Property f0 As String
        Get
            ' ToString follows the current culture, so under a comma culture "4,33E+08" becomes
            ' "4.33E+08" once the comma is replaced.
            Return Me.DblF0.ToString().Replace(",", ".")
        End Get
        Set(value As String)
            Dim f0_ As Double = 0
            ' When StrToDouble reports failure, DblF0 keeps its previous value instead of becoming
            ' 0.
            If Core.Tools.StrToDouble(value, f0_) Then Me.DblF0 = f0_
        End Set
    End Property

    <Description("Get or set the CTF1 parameter of the resonator in string form for JSon serialization of number in scientific format.")>
    Public Property CTF1 As String
        Get
            Return Me.DblCTF1.ToString().Replace(",", ".")
        End Get
        Set(value As String)
            Dim CTF1_ As Double = 0
            If Core.Tools.StrToDouble(value, CTF1_) Then Me.DblCTF1 = CTF1_
        End Set
    End Property

    <Description("Get or set the CTF2 parameter of the resonator in string form for JSon serialization of number in scientific format.")>
    Public Property CTF2 As String
        Get
            Return Me.DblCTF2.ToString().Replace(",", ".")
        End Get
        Set(value As String)
            Dim CTF2_ As Double = 0
            If Core.Tools.StrToDouble(value, CTF2_) Then Me.DblCTF2 = CTF2_
        End Set
    End Property

#End Region

#Region "Aside exchange format properties"
    <Description("Get or set the type of resonator."), ScriptIgnore()>
    Public Property Type As ResonatorIndex = ResonatorIndex.TEMP

    <Description("Get or set the f0 parameter of the resonator (Hz)"), ScriptIgnore()>
    Public Property DblF0 As Double = 0.0

    <Description("Get or set the CTF1 parameter of the resonator."), ScriptIgnore()>
    Public Property DblCTF1 As Double = 0.0

    <Description("Get or set the CTF2 parameter of the resonator."), ScriptIgnore()>
    Public Property DblCTF2 As Double = 0.0

#End Region


End Class
