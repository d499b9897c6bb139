Imports System.Web.Script.Serialization
Imports Core

''' <summary>
'''   FireFly tools
''' </summary>
Public NotInheritable Class FireFlyTools

#Region " Constants "

    ''' <summary>
    ''' Highest column index of TAB_JSS_BAD. The cleaning loop runs 0 To this value inclusive, so a
    ''' new pair needs a new column and this value raised by one.
    ''' </summary>
    Public Const NB_JSS_REPLACE As Integer = 0
    Public Const DATE_TIME_SEPARATOR As String = " "
    Public Const DATE_SEPARATOR As String = "/"
    Public Const TIME_SEPARATOR As String = ":"
    Public Const CENTURY_OFFSET As UShort = 2000US

    ''' <summary>
    ''' The first index selects IndexJssCleaning (bad or good), and the second selects the pair.
    ''' </summary>
    Public Shared ReadOnly TAB_JSS_BAD As String(,) = New String(,) {{"\u0026"}, {"&"}}
#End Region ' Constants

#Region " Fields "
#End Region ' Fields

#Region " Constructor "
#End Region ' Constructor

#Region " Methods "

    '''
    ''' <summary>
    ''' Parse String to Date Time according to the Firefly date format
    ''' </summary>
    ''' <param name="strDte_"></param>
    ''' <param name="dteRes_"></param>
    '''
    Public Shared Function DateTimeParseFirefly(strDte_ As String, ByRef dteRes_ As DateTime) As Boolean

        Try
            ' Expects "MM/dd/yy HH:mm:ss". A missing part, a non-numeric field or an out-of-range
            ' value throws, is logged, and returns False with dteRes_ unchanged.
            Dim arrDteTime As String() = Split(strDte_, DATE_TIME_SEPARATOR)
            Dim arrDte As String() = Split(arrDteTime(0), DATE_SEPARATOR)
            Dim arrTime As String() = Split(arrDteTime(1), TIME_SEPARATOR)

            ' Two-digit years map into 2000 to 2099. The result has Kind Unspecified.
            dteRes_ = New DateTime(CENTURY_OFFSET + CType(arrDte(2), Integer), CType(arrDte(0), Integer), CType(arrDte(1), Integer), CType(arrTime(0), Integer), CType(arrTime(1), Integer), CType(arrTime(2), Integer))

            Return True

        Catch ex As Exception
            ErrorManager.ProcessError(ex)
        End Try

        Return False
    End Function

    '''
    ''' <summary>
    ''' Return Firefly date
    ''' </summary>
    ''' <param name="dte_"></param>
    ''' <returns></returns>
    '''
    Public Shared Function DateTimeFirefly(dte_ As DateTime) As String

        Try
            ' Uses the same layout that DateTimeParseFirefly reads back.
            Return dte_.ToString(PubSAWMeasure.DATE_FORMAT_HTR_MEASUREMENT)

        Catch ex As Exception
           ErrorManager.ProcessError(ex)
        End Try

        Return String.Empty
    End Function ' DateTimeFirefly

    '''
    ''' <summary>
    '''   Return if pub message is a state
    ''' </summary>
    '''
    Public Shared Function IsPubState(msgPub_ As CommGeneric.MsgPub) As Boolean

        Try
            ' A message of another type throws on the cast, and Nothing throws on PubType. Both
            ' are logged and give False, as in the other IsPub functions.
            Return CType(msgPub_, MsgHTRToGUI__Pub).PubType = TypePubHTR.PUB_STATE

        Catch ex As Exception
           ErrorManager.ProcessError(ex)
        End Try

        Return False
    End Function ' IsPubState

    '''
    ''' <summary>
    '''   Return if pub message is a measurement
    ''' </summary>
    '''
    Public Shared Function IsPubMeasurement(msgPub_ As CommGeneric.MsgPub) As Boolean

        Try
            Return CType(msgPub_, MsgHTRToGUI__Pub).PubType = TypePubHTR.PUB_MEAS_SAW

        Catch ex As Exception
           ErrorManager.ProcessError(ex)
        End Try

        Return False
    End Function ' IsPubMeasurement

    '''
    ''' <summary>
    '''   Return if pub message is debug
    ''' </summary>
    '''
    Public Shared Function IsPubAlgoDebug(msgPub_ As CommGeneric.MsgPub) As Boolean

        Try
            Return CType(msgPub_, MsgHTRToGUI__Pub).PubType = TypePubHTR.PUB_ALGO_DEBUG

        Catch ex As Exception
            ErrorManager.ProcessError(ex)
        End Try

        Return False
    End Function ' IsPubAlgoDebug

    '''
    ''' <summary>
    '''   Return if pub message is diagnostic
    ''' </summary>
    '''
    Public Shared Function IsPubDiagnostic(msgPub_ As CommGeneric.MsgPub) As Boolean

        Try
            Return CType(msgPub_, MsgHTRToGUI__Pub).PubType = TypePubHTR.PUB_ALGO_SENSOR_DIAGNOSTIC

        Catch ex As Exception
           ErrorManager.ProcessError(ex)
        End Try

        Return False
    End Function ' IsPubDiagnostic

    '''
    ''' <summary>
    '''   Return if pub message is a value
    ''' </summary>
    '''
    Public Shared Function IsPubValue(msgPub_ As CommGeneric.MsgPub) As Boolean

        Try
            Return CType(msgPub_, MsgHTRToGUI__Pub).PubType = TypePubHTR.PUB_VALUE

        Catch ex As Exception
            ErrorManager.ProcessError(ex)
        End Try

        Return False

    End Function ' IsPubValue

    '''
    ''' <summary>
    ''' Indicator if one of properties, given in list of properties, is in a message to send.
    ''' </summary>
    ''' <param name="lstPropNames_">
    ''' List of properties.
    ''' </param>
    ''' <param name="msgRequest_">
    ''' Message about the analyse.
    ''' </param>
    ''' <param name="booRemoveWhenFound_">
    ''' Indicate if propertie is to removed in the list at the set.
    ''' </param>
    ''' <returns>
    ''' Return truue if one of properties is in a message to send, and false if any.
    ''' </returns>
    '''
    Public Shared Function PropertyInMsgToSend(ByRef lstPropNames_ As List(Of String), msgRequest_ As CommGeneric.MsgToSend, Optional booRemoveWhenFound_ As Boolean = True) As Boolean

        ' With Nothing or an empty list, or no message, the function returns False without
        ' touching the list.
        PropertyInMsgToSend = False
        If lstPropNames_ Is Nothing OrElse msgRequest_ Is Nothing OrElse lstPropNames_.Count = 0 Then
            Exit Function
        End If

        Try
            Dim strPropName As String
            Dim objValProp As Object = Nothing
            Dim intIdxProp As Integer

            ' Names are checked in list order, and the first with a non-Nothing value ends the
            ' search. When booRemoveWhenFound_ is set, only that name is removed. GetProperty
            ' matching is case-sensitive.
            Do While (intIdxProp < lstPropNames_.Count)
                strPropName = lstPropNames_(intIdxProp)
                Dim propertyInfo As System.Reflection.PropertyInfo = msgRequest_.GetType().GetProperty(strPropName)
                If propertyInfo IsNot Nothing Then
                    objValProp = propertyInfo.GetValue(msgRequest_)
                End If
                If (objValProp Is Nothing) Then
                    intIdxProp += 1
                Else
                    PropertyInMsgToSend = True
                    If booRemoveWhenFound_ Then
                        lstPropNames_.RemoveAt(intIdxProp)
                    End If
                    Exit Function
                End If
            Loop

        Catch ex As Exception
            ErrorManager.ProcessError(ex)
        End Try
    End Function ' PropertyInMsgToSend

    '''
    ''' <summary>
    '''   Returns a string after serialization for JSS and clean bad formatted characters.
    ''' </summary>
    '''
    Public Shared Function JSSerializeClean(jss_ As JavaScriptSerializer, msg_ As MsgGUIToHTR) As String

        Try
            Dim strJSS As String = jss_.Serialize(msg_)

            For index As Integer = 0 To NB_JSS_REPLACE
                strJSS = strJSS.Replace(TAB_JSS_BAD(IndexJssCleaning.JSS_BAD, index), TAB_JSS_BAD(IndexJssCleaning.JSS_GOOD, index))
            Next index

            Return strJSS
        Catch ex As Exception
            ErrorManager.ProcessError(ex)
        End Try

        Return String.Empty
    End Function ' JSSerializeClean

    '''
    ''' <summary>
    '''   Return message result for a read message
    ''' </summary>
    '''
    Public Shared Function GetResultRead(sender As Object) As MsgHTRToGUI__ResultREAD

        Try
            ' sender must be a MsgGUIToHTR__READ whose Result is a MsgHTRToGUI__ResultREAD.
            ' Otherwise the error is logged and Nothing is returned.
            Return CType(CType(sender, MsgGUIToHTR__READ).Result, MsgHTRToGUI__ResultREAD)
        Catch ex As Exception
            ErrorManager.ProcessError(ex)
        End Try

        Return Nothing
    End Function ' GetResultRead
#End Region 'Methods

#Region " Enumerations "

    Public Enum IndexJssCleaning As Byte
        JSS_BAD = 0
        JSS_GOOD
    End Enum
    ''' <summary>
    ''' Field positions after splitting the date on "/" are month, day, then year, matching the
    ''' indexes used in DateTimeParseFirefly.
    ''' </summary>
    Public Enum IndexDateFirefly As Byte
        INDEX_MONTH = 0
        INDEX_DAY
        INDEX_YEAR
    End Enum

    Public Enum IndexTimeFirefly As Byte
        INDEX_HOUR
        INDEX_MINUTE
        INDEX_SECOND
    End Enum
    Public Enum IndexDateTimeFirefly As Byte
        INDEX_DATE = 0
        INDEX_TIME
    End Enum
#End Region

End Class ' FireFlyTools
