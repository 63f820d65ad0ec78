''' <summary>
''' Tells what the full version adds. It unlocks nothing.
''' </summary>
Public Class frmFullVersion

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub
End Class
