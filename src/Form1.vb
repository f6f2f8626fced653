Imports MAPI
Imports MAPIPROPLib

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim msg As Object, mSession As MAPI.Session, MsgProps As MAPIPROPLib.MAPIPropWrapperClass
        MsgProps = New MAPIPROPLib.MAPIPropWrapperClass()
        mSession = New MAPI.Session()
        mSession.Logon()

        Try
            'get first message in inbox
            msg = mSession.Inbox.Messages.GetFirst()
            If msg Is Nothing Then Exit Sub

            'get properties from message
            from_text.Text = MsgProps.GetOneProp(msg, &HC1A001E) + " <" + MsgProps.GetOneProp(msg, &HC1F001E) + ">"
            ' These late-bound values are converted implicitly, which needs Option Strict Off.
            size_text.Text = MsgProps.GetOneProp(msg, &HE080003)
            subj_text.Text = MsgProps.GetOneProp(msg, &H37001E)
            date_pick.Value = MsgProps.GetOneProp(msg, &HE060040)
            msg_text.Text = MsgProps.ReadStreamProp(msg, &H1000001E)
        Finally
            ' Every property read must come before this, because the message belongs to the session
            ' being ended.
            mSession.Logoff()
        End Try
    End Sub

End Class
