' Stand-in for CDO's MAPI library (MAPI.Session), which is COM on Windows and can't be had here.
' The default profile's Inbox is the folder of .eml files that the environment variable
' MAPI_INBOX names; its messages are read with MimeKit.
Namespace MAPI

    Public Class Session
        Private mInbox As Folder

        Public Sub Logon()
            Dim path As String = Environment.GetEnvironmentVariable("MAPI_INBOX")
            If path Is Nothing OrElse Not IO.Directory.Exists(path) Then
                Throw New InvalidOperationException("Logon failed: MAPI_INBOX names no folder.")
            End If
            mInbox = New Folder(path)
        End Sub

        Public ReadOnly Property Inbox() As Folder
            Get
                Return mInbox
            End Get
        End Property

        Public Sub Logoff()
            mInbox = Nothing
        End Sub
    End Class

    Public Class Folder
        Public ReadOnly Messages As Messages

        Friend Sub New(ByVal path As String)
            Messages = New Messages(path)
        End Sub
    End Class

    Public Class Messages
        Private ReadOnly mPath As String

        Friend Sub New(ByVal path As String)
            mPath = path
        End Sub

        ' The folder's first message in file-name order, or Nothing when it holds none.
        Public Function GetFirst() As Message
            Dim files As String() = IO.Directory.GetFiles(mPath, "*.eml")
            If files.Length = 0 Then Return Nothing
            Array.Sort(files, StringComparer.Ordinal)
            Return New Message(files(0))
        End Function
    End Class

    Public Class Message
        Friend ReadOnly Mime As MimeKit.MimeMessage
        Friend ReadOnly Size As Integer

        Friend Sub New(ByVal file As String)
            Mime = MimeKit.MimeMessage.Load(file)
            Size = CInt(New IO.FileInfo(file).Length)
        End Sub
    End Class

End Namespace
