Public Class FrmReboot

    Private Sub BtnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOK.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' FrmMain is only hidden when this form is shown, so closing it, by OK or by the title bar,
    ''' ends the program. Nothing here restarts the machine.
    ''' </summary>
    Private Sub FrmReboot_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        System.Windows.Forms.Application.Exit()
    End Sub
End Class
