' Turns raw JSON text from the transport into typed protocol messages for the Protocol base. A
' received frame is first cut into single JSON objects by SplitMsg. Each piece is then
' deserialized as a response, a result or a published message, using a separate
' JavaScriptSerializer and a target type held by the base class. Failed attempts return False
' instead of throwing.
Imports System.ComponentModel
Imports System.Web.Script.Serialization
Imports Core

Public Class JsonProtocol
    Inherits Protocol
    'ATTRIBUTS ==============================================================================================
#Region "Attribute"
    Private Const SEPARATOR_MSG As String = "§§§§§"
    Protected Const OPEN_JSON As String = "{"
    Protected Const CLOSE_JSON As String = "}"
    Protected Const SURROUND_JSON As String = """"

    Protected jssResponse As JavaScriptSerializer = New JavaScriptSerializer()
    Protected jssResult As JavaScriptSerializer = New JavaScriptSerializer()
    Protected lstJssPub As List(Of JavaScriptSerializer) = New List(Of JavaScriptSerializer)
#End Region


    'METHODES ==============================================================================================

    'Separer la trame de donnees en message de donnees
    Protected Overrides Function SplitMsg(strMsg_ As String) As String()
        ' Splits only where a closing brace directly meets an opening one: "{a}{b}" becomes
        ' "{a}§§§§§{b}" and then ["{a}", "{b}"]. A frame holding one object gives a one-element
        ' array.
        Return Split(Replace(strMsg_, CLOSE_JSON & OPEN_JSON, CLOSE_JSON & SEPARATOR_MSG & OPEN_JSON), SEPARATOR_MSG)
    End Function

#Region "Messages structure or type"

    Protected Overrides Function ASNTryCreateResponse(ByRef strResponse_ As String, ByRef msgResponse_ As MsgResponse) As Boolean
        Try
            ' Any deserialization or conversion error is swallowed and gives False, leaving
            ' msgResponse_ as it was.
            msgResponse_ = CTypeDynamic(jssResponse.Deserialize(strResponse_, typMsgResponse), typMsgResponse)
            Return True
        Catch
        End Try
        Return False
    End Function

    Protected Overrides Function ASNTryCreateResult(ByRef strResult_ As String, ByRef msgResult_ As MsgResult) As Boolean
        Try
            Dim iResultDataType As ResultType = IsDataResult(strResult_)
            If iResultDataType = ResultType.NOT_RESULT Then
                Return False
            End If
            ' A data result is deserialized only while typDataResult is set, and the type is then
            ' cleared, so it must be set again for each expected data result. A DATA_RESULT with
            ' no type set falls through to False.
            If typDataResult IsNot Nothing AndAlso iResultDataType = ResultType.DATA_RESULT Then
                msgResult_ = CTypeDynamic(jssResult.Deserialize(strResult_, typDataResult), typDataResult)
                typDataResult = Nothing
                Return True
            End If
            If iResultDataType = ResultType.SIMPLE_RESULT Then
                msgResult_ = CTypeDynamic(jssResult.Deserialize(strResult_, typMsgResult), typMsgResult)
                Return True
            End If
        Catch ex As Exception
            ' Unlike the response and pub attempts, failures here go to ErrorManager before
            ' returning False.
            ErrorManager.ProcessError(ex, "")
        End Try
        Return False
    End Function

    Protected Overrides Function ASNTryCreatePub(ByRef strPub_ As String, iType_ As Integer, ByRef msgPub_ As MsgPub) As Boolean
        Try
            ' iType_ indexes both lstJssPub and tabTypesMsgPub, so the two must line up. An
            ' out-of-range index is caught and yields False.
            msgPub_ = CTypeDynamic(lstJssPub(iType_).Deserialize(strPub_, tabTypesMsgPub(iType_)), tabTypesMsgPub(iType_))
            Return True
        Catch
        End Try
        Return False
    End Function

    <Description("Get the array of pub messages types, who must inherit MsgPub.")>
    Public Overrides Property TypesMsgPub() As Type()
        Get
            Return MyBase.TypesMsgPub
        End Get
        Protected Friend Set(value As Type())
            MyBase.TypesMsgPub = value
            Dim i As Integer
            ' Adds UBound + 1 serializers, one per entry of tabTypesMsgPub, so ASNTryCreatePub
            ' finds a serializer at each type index.
            For i = 0 To UBound(tabTypesMsgPub)
                lstJssPub.Add(New JavaScriptSerializer)
            Next
        End Set
    End Property
#End Region

End Class
