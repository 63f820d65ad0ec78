''' <summary>
''' Shows a picture and keeps its window's position and size in My.Settings, restoring them on load
''' and saving them whenever the window is shown or hidden, loses focus or closes. Arrow keys move
''' the shared index glngIxListBox through the list box glstCtrl when gstrCat is "From\", or through
''' the grid glstCtrlDataGrid otherwise, and wrap around at both ends. The paint handler sets the
''' title bar from the image location or from the To grid row at that same index. Closing also
''' unchecks Form1.chkShowPicture so that the checkbox matches the window.
''' </summary>
Public Class frmPict

    Private Sub frmPict_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Reuses the visibility handler so the final position and size are saved before the form
        ' goes away.
        frmPict_VisibleChanged(sender, e)
        Form1.chkShowPicture.Checked = False
    End Sub

    Private Sub frmPict_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If gstrCat = "From\" Then
            If glstCtrl Is Nothing Then Exit Sub
            If e.KeyCode = Keys.Right Or e.KeyCode = Keys.Down Then
                ' Steps forward only while the index is below the last item. With 5 items and
                ' index 4 the test fails, so the next branch wraps to 0. A one-item list always
                ' lands on 0.
                If glstCtrl.Items.Count - 1 > glngIxListBox And glstCtrl.Items.Count > 1 Then
                    glngIxListBox = glngIxListBox + 1
                    ' Clearing first moves the selection through "none", so the selection changes
                    ' even when the same item is chosen again.
                    glstCtrl.SelectedItem = Nothing
                    glstCtrl.SelectedItem = glstCtrl.Items.Item(glngIxListBox)
                ElseIf glstCtrl.Items.Count > 0 Then
                    'Ensure if end of list, starts with first item
                    glngIxListBox = 0
                    glstCtrl.SelectedItem = Nothing
                    glstCtrl.SelectedItem = glstCtrl.Items.Item(glngIxListBox)
                End If
            ElseIf e.KeyCode = Keys.Left Or e.KeyCode = Keys.Up Then
                ' Steps back while the index is above 0. With 5 items and index 0 this fails, so
                ' the next branch wraps to index 4.
                If glstCtrl.Items.Count > 0 And glngIxListBox > 0 Then
                    glngIxListBox = glngIxListBox - 1
                    glstCtrl.SelectedItem = Nothing
                    glstCtrl.SelectedItem = glstCtrl.Items.Item(glngIxListBox)

                ElseIf glstCtrl.Items.Count > 0 Then
                    'Ensure if start of list, starts with the last item
                    glngIxListBox = glstCtrl.Items.Count - 1
                    glstCtrl.SelectedItem = Nothing
                    glstCtrl.SelectedItem = glstCtrl.Items.Item(glngIxListBox)

                End If

            End If
        Else
            If glstCtrlDataGrid Is Nothing Then Exit Sub
            If e.KeyCode = Keys.Right Or e.KeyCode = Keys.Down Then
                ' Uses the same wrap rules as the list box, but counts grid rows.
                If glstCtrlDataGrid.Rows.Count - 1 > glngIxListBox And glstCtrlDataGrid.Rows.Count > 1 Then
                    glngIxListBox = glngIxListBox + 1
                    ' Clears the old selection so only the newly chosen row ends up selected.
                    glstCtrlDataGrid.ClearSelection()
                    glstCtrlDataGrid.Rows.Item(glngIxListBox).Selected() = True
                ElseIf glstCtrlDataGrid.Rows.Count > 0 Then
                    'Ensure if end of list, starts with first item
                    glngIxListBox = 0
                    glstCtrlDataGrid.ClearSelection()
                    glstCtrlDataGrid.Rows.Item(glngIxListBox).Selected() = True
                End If
            ElseIf e.KeyCode = Keys.Left Or e.KeyCode = Keys.Up Then
                If glstCtrlDataGrid.Rows.Count > 0 And glngIxListBox > 0 Then
                    glngIxListBox = glngIxListBox - 1
                    glstCtrlDataGrid.ClearSelection()
                    glstCtrlDataGrid.Rows.Item(glngIxListBox).Selected() = True

                ElseIf glstCtrlDataGrid.Rows.Count > 0 Then
                    'Ensure if start of list, starts with last item
                    glngIxListBox = glstCtrlDataGrid.Rows.Count - 1
                    glstCtrlDataGrid.ClearSelection()
                    glstCtrlDataGrid.Rows.Item(glngIxListBox).Selected() = True

                End If
            End If
        End If


    End Sub

    Private Sub frmPict_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        'Restore the saved position and size of the window
        Me.Top = My.Settings.lngTopPictForm
        Me.Left = My.Settings.lngLeftPictForm
        Me.Height = My.Settings.lngHeightPictForm
        Me.Width = My.Settings.lngWidthPictForm
    End Sub

    Private Sub imgShow_BackgroundImageChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles imgShow.BackgroundImageChanged

    End Sub

    Private Sub imgShow_BindingContextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles imgShow.BindingContextChanged

    End Sub

    Private Sub imgShow_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles imgShow.Click

    End Sub

    Private Sub imgShow_LocationChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles imgShow.LocationChanged

    End Sub

    Private Sub imgShow_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles imgShow.Paint
        Try
            ' Len of a missing location is 0, so a form with no image gets the fallback title.
            If Len(imgShow.ImageLocation) > 0 Then
                If gstrCat = "From\" Then
                    Me.Text = imgShow.ImageLocation
                ElseIf gstrCat = "To\" And glngIxListBox >= 0 And glngIxListBox <= Form1.ToListGrid.Rows.Count - 1 Then
                    Try
                        Me.Text = gstrToCat & "\" & Form1.ToListGrid.Rows(glngIxListBox).Cells(1).Value.ToString

                    Catch ex As Exception
                        'do nothing
                    End Try
                End If
            Else
                Me.Text = "Brarerix"
            End If
        Catch ex As Exception
            'do nothing
        End Try


    End Sub

    Private Sub imgShow_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles imgShow.Validating

    End Sub
    Private Sub frmPict_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.LostFocus
        ' Losing focus also saves the geometry, so a later crash or close keeps the latest
        ' placement.
        frmPict_VisibleChanged(sender, e)
    End Sub

    Private Sub frmPict_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
        'Save current position and size of the window
        My.Settings.lngTopPictForm = Me.Top
        My.Settings.lngLeftPictForm = Me.Left
        My.Settings.lngHeightPictForm = Me.Height
        My.Settings.lngWidthPictForm = Me.Width

    End Sub
End Class
