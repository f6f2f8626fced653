Imports Microsoft.Office.Interop.Outlook

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region " Main Entry Point "

    ''' <summary>
    ''' Process entry point that hands a new Form1 to the Windows Forms message loop as the main
    ''' window.
    ''' </summary>
    Public Shared Sub Main()
        ' Blocks until this window closes.
        System.Windows.Forms.Application.Run(New Form1())
    End Sub

#End Region


End Class
