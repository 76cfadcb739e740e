Public Class AboutBox1

    ''' <summary>
    ''' Shows the assembly information set once in the project file.
    ''' </summary>
    Private Sub AboutBox1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = "About " & My.Application.Info.Title
        LblTitle.Text = My.Application.Info.Title
        LblVersion.Text = "Version " & My.Application.Info.Version.ToString
        LblCopyright.Text = My.Application.Info.Copyright
        LblCompany.Text = My.Application.Info.CompanyName
        LblDescription.Text = My.Application.Info.Description
    End Sub
    ''' <summary>
    ''' Closes the box only; the main form stays open.
    ''' </summary>
    Private Sub BtnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOK.Click
        Me.Close()
    End Sub
End Class
