Imports System.ComponentModel
Imports System.Web.Script.Serialization
Imports CommGeneric
Imports Core
Imports SAWSensor
Imports DbTable

''' ----------------------------------------------------------------------------------------------------
''' <summary>
''' Messages of JSon protocol used in firefly project between HTR and a GUI. For more specialized
''' classes using this protocol, see CommFireflyHTR or CommFirefly GUI.
''' </summary>
''' <remarks>
''' </remarks>
''' ----------------------------------------------------------------------------------------------------
Public Class JSonFireFly
   Inherits JsonProtocol

   '''*************************************************************************************************************
   '''Types de message envoyé ou reçu, pour lesquels un traitement spécifique est fait lors de la réception.

   ''' ******************************************************************************************
   ''' <summary>
   ''' Message d'acquittement reçu.
   ''' </summary>
   ''' 
   ''' <remarks>
   ''' </remarks>
   ''' ******************************************************************************************
   Public Const FIREFLY_ACK As String = "{""ACK"

   ''' ******************************************************************************************
   ''' <summary>
   ''' Message de de-acquittement reçu.
   ''' </summary>
   ''' 
   ''' <remarks>
   ''' </remarks>
   ''' ******************************************************************************************
   Public Const FIREFLY_NACK As String = "{""NACK"

   ''' ******************************************************************************************
   ''' <summary>
   ''' Message de DONE reçu.
   ''' </summary>
   ''' 
   ''' <remarks>
   ''' </remarks>
   ''' ******************************************************************************************
   Public Const FIREFLY_DONE As String = "{""DONE"

   ''' ******************************************************************************************
   ''' <summary>
   ''' Message de FAIL reçu.
   ''' </summary>
   ''' 
   ''' <remarks>
   ''' </remarks>
   ''' ******************************************************************************************
   Public Const FIREFLY_FAIL As String = "{""FAIL"

   ''' ******************************************************************************************
   ''' <summary>
   ''' Message de PUBLICATION reçu.
   ''' </summary>
   ''' 
   ''' <remarks>
   ''' </remarks>
   ''' ******************************************************************************************
   Public Const FIREFLY_PUB As String = "{""PUB"

   ''' <summary>
   ''' Prefix of a READ reply; ASNTryCreatePub accepts it alongside PUB.
   ''' </summary>
   Public Const FIREFLY_READ As String = "{""READ"

   ''' ******************************************************************************************
   ''' <summary>
   ''' Décrit les types de message attendus lors de la réception d'une réponse à un
   ''' message envoyé.
   ''' </summary>
   ''' 
   ''' <remarks>
   ''' </remarks>
   ''' ******************************************************************************************
   Public Sub New()
      ' These types tell the base protocol what to build from received text. TypesMsgPub has a
      ' single entry, so every accepted publication becomes an MsgHTRToGUI__Pub.
      MyBase.New()
      TypeMsgResponse = GetType(MsgHTRToGUI__Response)
      TypeMsgResult = GetType(MsgHTRToGUI__Result)
      TypesMsgPub = New System.Type() {
         GetType(MsgHTRToGUI__Pub)
      }
      TypePubEvtArgs = GetType(FireflyReceptionEvtArgs)
   End Sub

   ''' ******************************************************************************************
   ''' <summary>
   ''' Réalise en quelque sorte le dispatch du message reçu.
   ''' </summary>
   ''' <param name="strResponse_"></param>
   ''' <param name="msgResponse_"></param>
   ''' <returns></returns>
   ''' <remarks></remarks>
   ''' ******************************************************************************************
   Protected Overrides Function ASNTryCreateResponse(ByRef strResponse_ As String,
                                                     ByRef msgResponse_ As MsgResponse) As Boolean
      ' Only text starting with {"ACK or {"NACK reaches the base parser, so the tag must be the
      ' first key with no leading whitespace. The null test has to come first because StartsWith
      ' on Nothing throws, and AndAlso skips the rest.
      Return (strResponse_ IsNot Nothing AndAlso
              (strResponse_.StartsWith(FIREFLY_ACK) OrElse
               strResponse_.StartsWith(FIREFLY_NACK)) AndAlso
               MyBase.ASNTryCreateResponse(strResponse_, msgResponse_)
             )
   End Function

   ''' ******************************************************************************************
   ''' <summary>
   ''' Essaie de créer un MsgResult sur base d'une réponse brute reçue.
   ''' </summary>
   ''' <param name="strResult_">La réponse brute.</param>
   ''' <param name="msgResult_">Le MsgResult résultant de la conversion.</param>
   ''' <returns></returns>
   ''' <remarks></remarks>
   ''' ******************************************************************************************
   Protected Overrides Function ASNTryCreateResult(ByRef strResult_ As String,
                                                   ByRef msgResult_ As MsgResult) As Boolean
      ' Unlike responses and publications, results are not filtered by prefix here; only Nothing
      ' is rejected before the base parser.
      Return (strResult_ IsNot Nothing AndAlso
              MyBase.ASNTryCreateResult(strResult_, msgResult_)
             )
   End Function

   ''' ******************************************************************************************
   ''' <summary>
   ''' Essaie de créer un message de publication sur base d'un message brut reçu.
   ''' </summary>
   ''' <param name="strPub_">Message de publication brut.</param>
   ''' <param name="iType_">Information de non utilisée dans notre cas.</param>
   ''' <param name="msgPub_">Le message de publication créé.</param>
   ''' <returns></returns>
   ''' <remarks></remarks>
   ''' ******************************************************************************************
   Protected Overrides Function ASNTryCreatePub(ByRef strPub_ As String,
                                                iType_ As Integer,
                                                ByRef msgPub_ As MsgPub) As Boolean
      ' Publications are recognised by a {"PUB or {"READ prefix, so replies to READ requests go
      ' down the publication path. iType_ is passed through unchanged.
      Return (strPub_ IsNot Nothing AndAlso
              (strPub_.StartsWith(FIREFLY_PUB) OrElse
              strPub_.StartsWith(FIREFLY_READ)) AndAlso
              MyBase.ASNTryCreatePub(strPub_, iType_, msgPub_)
             )
   End Function

   ''' <summary>
   ''' Indique si le message brut reçu en paramètre est un succès, un échec ou de type
   ''' inconnu par rapport aux différents résultats possibles.
   ''' </summary>
   ''' <param name="strResult_"></param>
   ''' <returns></returns>
   ''' <remarks>On prévoit le fauilt de la commande non reconnue et le cas où le SAW choisit de nous
   ''' avertir que l'opération a un succès (done).</remarks>
   Protected Overrides Function IsDataResult(strResult_ As String) As Protocol.ResultType
      Dim lstToFind As New List(Of String)
      Dim strCmd As String
      Dim iIndex As Integer
      ' Nothing or an empty string returns NOT_RESULT without logging.
      If String.IsNullOrEmpty(strResult_) Then Return Protocol.ResultType.NOT_RESULT

      Try
         lstToFind.Add(FIREFLY_DONE)
         lstToFind.Add(FIREFLY_FAIL)
         ' Only requests still in lstMsgSentWaiting contribute tags, so a reply whose request has
         ' already left that list is not recognised by its tag. An entry that cannot be converted
         ' to MsgGUIToHTR throws here, ends in the Catch and yields NOT_RESULT.
         For Each msgRequest As MsgGUIToHTR In lstMsgSentWaiting
            ' The tag is written as {"TAG with no closing quote, so this is a prefix test. A
            ' waiting SET request adds {"SET, which also matches a result beginning {"SET_SAW.
            strCmd = "{""" & msgRequest.MainTag
            lstToFind.Add(strCmd)
         Next
         ' A negative index means no prefix matched, and the method falls through to NOT_RESULT.
         iIndex = Core.Tools.IndexOfArrayStartWith(strResult_, lstToFind.ToArray())
         ' The thresholds depend on insertion order. DONE sits at index 0, FAIL at index 1, and
         ' request tags start at index 2, so a result that begins with the tag of a request still
         ' waiting is reported as DATA_RESULT. A fixed prefix added before the loop shifts the request
         ' tags, and this threshold has to move with them.
         If iIndex > 1 Then
            Return Protocol.ResultType.DATA_RESULT
         ElseIf iIndex >= 0 Then
            Return Protocol.ResultType.SIMPLE_RESULT
         End If
      Catch ex As Exception
         ' Any exception is logged, and the method returns NOT_RESULT instead of propagating it.
         ErrorManager.ProcessError(ex, "")
      End Try

      Return Protocol.ResultType.NOT_RESULT
   End Function

   ''' ******************************************************************************************
   ''' <summary>
   ''' Regroupe tout ce qui concerne la réception d'un message de publication par un protocole JSon.
   ''' </summary>
   ''' 
   ''' <remarks>Le champ DataToProcess contient un MsgPub parmi ceux définis dans
   ''' la liste TypesMsgPub.</remarks>
   ''' ******************************************************************************************
   Public Class FireflyReceptionEvtArgs
      Inherits ReceptionEvtArgs

      <Description("Get the list of pub measurements received.")>
      Public ReadOnly Property PubMeasurements() As List(Of MsgPub)
         Get
            Try
               ' Only slot 0 is read, in line with the single publication type registered in the
               ' constructor. FindAll returns a new list, and any failure is logged and yields an
               ' empty list, so callers never get Nothing.
               Return lstTabPubReceived(0).FindAll(AddressOf FireFlyTools.IsPubMeasurement)
            Catch ex As Exception
               ErrorManager.ProcessError(ex, "")
            End Try

            Return New List(Of MsgPub)
         End Get
      End Property

      <Description("Get the list of pub states received.")>
      Public ReadOnly Property PubStates() As List(Of MsgPub)
         Get
            Try
               ' Same rules as PubMeasurements, filtered with FireFlyTools.IsPubState.
               Return lstTabPubReceived(0).FindAll(AddressOf FireFlyTools.IsPubState)
            Catch ex As Exception
               ErrorManager.ProcessError(ex, "")
            End Try

            Return New List(Of MsgPub)
         End Get
      End Property


      ''' <summary>
      ''' Declared Default so the event args can be indexed directly by publication type, for
      ''' example args(TypePubHTR.PUB_STATE).
      ''' </summary>
      <Description("Get the number of received pubs for the type of pub in parameter.")>
      Default Public Overloads ReadOnly Property NbPubsPerType(type_ As TypePubHTR) As Integer
         Get
            Return MyBase.NbPubsPerType(type_)
         End Get
      End Property

   End Class
End Class
''' ----------------------------------------------------------------------------------------------------
''' <summary>
''' This class is the ancestor of all message who will be created by a GUI to be sent to an HTR.
''' </summary>
''' <remarks>
''' </remarks>
''' ----------------------------------------------------------------------------------------------------
<Serializable()> _
Public MustInherit Class MsgGUIToHTR
   Inherits MsgToSend

   ''' <summary>
   ''' Serializer used to build the JSon text of the message.
   ''' </summary>
   ''' <remarks></remarks>
   Protected jss As New JavaScriptSerializer()

   ''' ******************************************************************************************
   ''' <summary>
   ''' Get the main tag of the message.
   ''' </summary>
   ''' 
   ''' <remarks>
   ''' </remarks>
   ''' ******************************************************************************************
   <ScriptIgnore()>
   <Description("Get the main tag of the message.")>
   Protected Friend MustOverride ReadOnly Property MainTag() As String

   ''' ******************************************************************************************
   ''' <summary>
   ''' Get (JSon serialized) or set (simply string) the text of the message to send to HTR.
   ''' </summary>
   ''' 
   ''' <remarks>
   ''' </remarks>
   ''' ******************************************************************************************
   <ScriptIgnore()> _
   <Description("Get (JSon serialized) or set (simply string) the text of the message to send to HTR.")>
   Public Overrides Property Msg() As String
      Get
         ' The getter serializes only while strMsg is empty; once text is there, it is sent as
         ' given. A serialization error is logged and the getter falls through to MyBase.Msg.
         If String.IsNullOrEmpty(strMsg) Then
            Try
               ' Msg carries ScriptIgnore; without it, serializing Me would read Msg again and
               ' recurse. The text is not stored, so every read serializes anew and reflects
               ' property changes made since the last read.
               Return FireFlyTools.JSSerializeClean(jss, Me)
            Catch ex As Exception
               ErrorManager.ProcessError(ex, "")
            End Try
         End If
         Return MyBase.Msg
      End Get
      Set(value As String)
         MyBase.Msg = value
      End Set
   End Property

End Class
