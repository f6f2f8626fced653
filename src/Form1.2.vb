Imports Microsoft.Office.Interop.Outlook

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()

        '
        ' Required for Windows Form Designer support
        '
        InitializeComponent()

        ' Load fires on first showing, after InitializeComponent has built the fields.
        AddHandler Load, AddressOf Form1_Load
    End Sub

#Region " Main Entry Point "

    Public Shared Sub Main()
        ' Blocks until this window closes.
        System.Windows.Forms.Application.Run(New Form1())
    End Sub

#End Region


End Class
