' Stand-in for MAPIPROPLib, a COM wrapper over MAPI's property calls on Windows, which can't be
' had here. It reads the properties of a message of the MAPI stand-in beside it.
Namespace MAPIPROPLib

    Public Class MAPIPropWrapperClass
        Private Const PR_SENDER_NAME As Integer = &HC1A001E
        Private Const PR_SENDER_EMAIL_ADDRESS As Integer = &HC1F001E
        Private Const PR_MESSAGE_SIZE As Integer = &HE080003
        Private Const PR_SUBJECT As Integer = &H37001E
        Private Const PR_MESSAGE_DELIVERY_TIME As Integer = &HE060040
        Private Const PR_BODY As Integer = &H1000001E
        Private Const MAPI_E_NOT_FOUND As Integer = &H8004010F

        Public Function GetOneProp(ByVal obj As Object, ByVal tag As Integer) As Object
            Dim msg As MAPI.Message = obj
            Dim sender As MimeKit.MailboxAddress = msg.Mime.From.Mailboxes.FirstOrDefault()
            Dim value As Object = Nothing
            Select Case tag
                Case PR_SENDER_NAME
                    If sender IsNot Nothing Then value = sender.Name
                Case PR_SENDER_EMAIL_ADDRESS
                    If sender IsNot Nothing Then value = sender.Address
                Case PR_MESSAGE_SIZE
                    value = msg.Size
                Case PR_SUBJECT
                    value = msg.Mime.Subject
                Case PR_MESSAGE_DELIVERY_TIME
                    If msg.Mime.Headers.Contains(MimeKit.HeaderId.Date) Then value = msg.Mime.Date.LocalDateTime
            End Select
            Return Found(value)
        End Function

        Public Function ReadStreamProp(ByVal obj As Object, ByVal tag As Integer) As Object
            Dim msg As MAPI.Message = obj
            If tag = PR_BODY Then Return Found(msg.Mime.TextBody)
            Return Found(Nothing)
        End Function

        ' A property that the message doesn't hold fails as MAPI_E_NOT_FOUND.
        Private Shared Function Found(ByVal value As Object) As Object
            If value Is Nothing Then
                Throw New Runtime.InteropServices.COMException("MAPI_E_NOT_FOUND", MAPI_E_NOT_FOUND)
            End If
            Return value
        End Function
    End Class

End Namespace
