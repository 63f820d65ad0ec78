''' <summary>
''' Shows the program's title, version, copyright and description from the assembly.
''' </summary>
Public Class AboutBox2

    ''' <summary>
    ''' Each load fills the captions again from the assembly attributes that My.Application.Info
    ''' reads.
    ''' </summary>
    Private Sub AboutBox2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = "About " & My.Application.Info.Title
        Me.lblTitle.Text = My.Application.Info.Title
        Me.lblVersion.Text = "Version " & My.Application.Info.Version.ToString
        Me.lblCopyright.Text = My.Application.Info.Copyright
        Me.txtDescription.Text = My.Application.Info.Description
    End Sub

    ''' <summary>
    ''' OK only closes the window; no value is passed back to the caller.
    ''' </summary>
    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        Me.Close()
    End Sub
End Class
