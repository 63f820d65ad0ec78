''' <summary>
''' Checks Form1's side windows and layout controls: the picture window, the details list, the
''' guide, row moving, the settings panels, and the About and full version windows. Each test starts
''' the form through StartForm1 and reaches the side windows through their My.Forms default
''' instances. Keys reach the picture window through PressKey, without a real key press.
''' </summary>
Public Class WindowTests
    Inherits FormTests

    ''' <summary>
    ''' OnKeyDown is protected, so it is called through reflection; it raises the form's KeyDown
    ''' event with the given key.
    ''' </summary>
    Private Shared Sub PressKey(ByVal frm As Form, ByVal key As Keys)
        GetType(Control).GetMethod("OnKeyDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(frm, {New KeyEventArgs(key)})
    End Sub

    <Fact>
    Public Sub PictureShowsTheSelectionAndArrowKeysWrapAround()
        Dim strPhotos As String = PhotoFolder()
        Dim frm As PictureNames.Form1 = StartForm1(strPhotos, NewFolder())
        Dim frmPict As PictureNames.frmPict = PictureNames.My.MyProject.Forms.frmPict
        frm.chkShowPicture.Checked = True
        frm.FromList.SelectedItem = "a.jpg"
        Assert.Equal(Path.Combine(strPhotos, "a.jpg"), frmPict.imgShow.ImageLocation)
        ' The loop pumps messages for up to about two seconds, 100 times 20 ms, until the picture
        ' holds the loaded a.jpg, which is 8 pixels wide.
        For intWait As Integer = 1 To 100
            If frmPict.imgShow.Image.Width = 8 Then Exit For
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        Next
        Assert.Equal(8, frmPict.imgShow.Image.Width)
        ' Left from the first item wraps to the last, c.MOV, and Right wraps back.
        PressKey(frmPict, Keys.Left)
        Assert.Equal("c.MOV", frm.FromList.SelectedItem)
        PressKey(frmPict, Keys.Right)
        Assert.Equal("a.jpg", frm.FromList.SelectedItem)

        frm.cmdAlla.PerformClick()
        ' Once the files are in the grid, the picture follows the grid's current row.
        frm.ToListGrid.CurrentCell = frm.ToListGrid.Rows(2).Cells(0)
        Assert.Equal(Path.Combine(strPhotos, "c.MOV"), frmPict.imgShow.ImageLocation)
        ' Right from the last row wraps to row 0, and Up from row 0 wraps to row 2.
        PressKey(frmPict, Keys.Right)
        Assert.Equal(0, frm.ToListGrid.SelectedRows(0).Index)
        Assert.Equal(Path.Combine(strPhotos, "a.jpg"), frmPict.imgShow.ImageLocation)
        PressKey(frmPict, Keys.Up)
        Assert.Equal(2, frm.ToListGrid.SelectedRows(0).Index)
        frm.chkShowPicture.Checked = False
        frm.Close()
    End Sub

    <Fact>
    Public Sub DetailsListTheTagsOrTheShellDetails()
        Dim frm As PictureNames.Form1 = StartForm1(PhotoFolder(), NewFolder())
        Dim lstDetails As ListBox = PictureNames.My.MyProject.Forms.frmDetails.lstDetails
        frm.FromList.SelectedItem = "a.jpg"
        PictureNames.gstrDetailSource = "From"
        frm.chkShowDetails.Checked = True
        ' a.jpg shows its EXIF tag lines; c.MOV shows tab-separated lines such as 0, Name, c.MOV.
        Assert.Contains("Date/Time Original = 2000:02:16 12:00:30", lstDetails.Items.Cast(Of String)())

        ' ClearSelected makes c.MOV the only selected item.
        frm.FromList.ClearSelected()
        frm.FromList.SelectedItem = "c.MOV"
        Assert.Contains("0" & vbTab & "Name" & vbTab & "c.MOV", lstDetails.Items.Cast(Of String)())
        frm.chkShowDetails.Checked = False
        frm.Close()
    End Sub

    <Fact>
    Public Sub GuideWalksItsStepsAndCloses()
        Dim frm As PictureNames.Form1 = StartForm1(NewFolder(), NewFolder())
        frm.cmdShowWizard.PerformClick()
        Assert.True(frm.txt1.Visible)
        frm.btnNext.PerformClick()
        Assert.True(frm.txt2.Visible And Not frm.txt1.Visible)
        frm.btnNext.PerformClick()
        Assert.True(frm.txt3.Visible And Not frm.txt2.Visible)
        frm.btnNext.PerformClick()
        ' After txt3 the next step shown is txt6, the last one, where btnNext is hidden.
        Assert.True(frm.txt6.Visible And Not frm.txt3.Visible And Not frm.btnNext.Visible)
        frm.btnPrev.PerformClick()
        Assert.True(frm.txt3.Visible And Not frm.txt6.Visible)
        frm.btnExitWiz.PerformClick()
        Assert.False(frm.txt3.Visible Or frm.btnPrev.Visible Or frm.btnExitWiz.Visible)
        frm.Close()
    End Sub

    <Fact>
    Public Sub RowsMoveUpAndDownButNotPastTheEnds()
        Dim frm As PictureNames.Form1 = StartForm1(PhotoFolder(), NewFolder())
        ' Without the clock in the name, moving rows is refused with a message.
        Assert.Equal({"Can move rows only if time included in the name."}, Messages(Sub() frm.cmdAllowMove.PerformClick()))
        frm.chkClock.Checked = True
        frm.cmdAllowMove.PerformClick()
        Assert.True(frm.cmdMoveRowUp.Visible And frm.cmdMoveRowDown.Visible)
        frm.cmdAlla.PerformClick()

        frm.ToListGrid.CurrentCell = frm.ToListGrid.Rows(1).Cells(0)
        frm.cmdMoveRowUp.PerformClick()
        ' Moving row 1 up swaps it with row 0, and the selection follows the moved row; at row 0
        ' nothing changes.
        Assert.Equal({"b.jpg", "a.jpg", "c.MOV"}, GridColumn(frm, 0))
        Assert.Equal(0, frm.ToListGrid.SelectedRows(0).Index)
        frm.cmdMoveRowUp.PerformClick()
        Assert.Equal({"b.jpg", "a.jpg", "c.MOV"}, GridColumn(frm, 0))

        frm.ToListGrid.CurrentCell = frm.ToListGrid.Rows(1).Cells(0)
        frm.cmdMoveRowDown.PerformClick()
        Assert.Equal({"b.jpg", "c.MOV", "a.jpg"}, GridColumn(frm, 0))
        ' The moved row keeps its built name, time included.
        Assert.Equal("2000\200002\20000216.120030.a.jpg", frm.ToListGrid.SelectedRows(0).Cells(1).Value)
        ' At the last row, moving down changes nothing.
        frm.cmdMoveRowDown.PerformClick()
        Assert.Equal({"b.jpg", "c.MOV", "a.jpg"}, GridColumn(frm, 0))
        frm.Close()
    End Sub

    <Fact>
    Public Sub SettingsHideAndShowAgain()
        Dim frm As PictureNames.Form1 = StartForm1(NewFolder(), NewFolder())
        frm.cmdShowSettings.PerformClick()
        Assert.False(frm.Panel1.Visible Or frm.Panel2.Visible)
        ' With the panels hidden, pnlWork sits 3 pixels below the button.
        Assert.Equal(frm.cmdShowSettings.Bottom + 3, frm.pnlWork.Top)
        Assert.Equal("Show settings!", frm.cmdShowSettings.Text)
        frm.cmdShowSettings.PerformClick()
        Assert.True(frm.Panel1.Visible And frm.Panel2.Visible)
        Assert.Equal("Hide settings!", frm.cmdShowSettings.Text)
        frm.Close()
    End Sub

    <Fact>
    Public Sub AboutShowsTitleAndVersionAndCloses()
        Dim frm As PictureNames.Form1 = StartForm1(NewFolder(), NewFolder())
        frm.cmdAbout.PerformClick()
        Dim frmAbout As PictureNames.AboutBox2 = PictureNames.My.MyProject.Forms.AboutBox2
        Assert.True(frmAbout.Visible)
        ' The captions come from the same assembly information AboutBox2 reads on load.
        Assert.Equal(PictureNames.My.MyProject.Application.Info.Title, frmAbout.lblTitle.Text)
        Assert.Equal("Version " & PictureNames.My.MyProject.Application.Info.Version.ToString, frmAbout.lblVersion.Text)
        frmAbout.cmdOK.PerformClick()
        Assert.False(frmAbout.Visible)
        frm.Close()
    End Sub

    <Fact>
    Public Sub FullVersionWindowOpensAndCloses()
        Dim frm As PictureNames.Form1 = StartForm1(NewFolder(), NewFolder())
        frm.cmdShowFull.PerformClick()
        Dim frmFull As PictureNames.frmFullVersion = PictureNames.My.MyProject.Forms.frmFullVersion
        Assert.True(frmFull.Visible)
        frmFull.cmdClose.PerformClick()
        Assert.False(frmFull.Visible)
        frm.Close()
    End Sub
End Class
