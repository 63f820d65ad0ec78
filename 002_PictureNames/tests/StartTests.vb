''' <summary>
''' Checks what Form1 shows when it starts: the saved source folder's files, the defaults when no
''' settings are saved, the hidden full-version controls, and the choices kept by cmdExit. Settings
''' live under the XDG_DATA_HOME folder that FormTests sets.
''' </summary>
Public Class StartTests
    Inherits FormTests

    <Fact>
    Public Sub StartListsTheSourceFolder()
        Dim frm As PictureNames.Form1 = StartForm1(NewFolder("b.jpg", "a.jpg"), NewFolder())
        ' The list is in name order, whatever order the files were made in.
        Assert.Equal({"a.jpg", "b.jpg"}, frm.FromList.Items.Cast(Of String)())
        frm.Close()
    End Sub

    <Fact>
    Public Sub FirstStartWithNoSavedSettingsComesBackAfterExit()
        ' Deleting every user.config and reloading leaves the form with no saved settings.
        For Each strFile As String In Directory.GetFiles(Environment.GetEnvironmentVariable("XDG_DATA_HOME"), "user.config", SearchOption.AllDirectories)
            File.Delete(strFile)
        Next
        PictureNames.My.MySettings.Default.Reload()
        ' The second pass starts after the first form closes and must still see the defaults.
        For intStart As Integer = 1 To 2
            Dim frm As New PictureNames.Form1
            frm.Show()
            Assert.True(frm.RadioButton2.Checked)
            Assert.Equal(My.Computer.FileSystem.SpecialDirectories.MyDocuments, frm.TargetCatalog.Text)
            frm.Close()
        Next

        ' An empty saved target list still leaves My Documents as the target.
        PictureNames.My.MySettings.Default.strTargetCats = New Specialized.StringCollection
        PictureNames.My.MySettings.Default.Save()
        Dim frmEmpty As New PictureNames.Form1
        frmEmpty.Show()
        Assert.Equal(My.Computer.FileSystem.SpecialDirectories.MyDocuments, frmEmpty.TargetCatalog.Text)
        frmEmpty.Close()
    End Sub

    <Fact>
    Public Sub FullVersionPartsStayHiddenWithoutItsFile()
        Dim frm As PictureNames.Form1 = StartForm1(NewFolder(), NewFolder())
        Assert.False(frm.pnlAdjust.Visible)
        Assert.False(frm.chkShowDetails.Visible)
        frm.Close()
    End Sub

    <Fact>
    Public Sub ExitSavesWhatTheNextStartShows()
        Dim strSource As String = NewFolder("a.jpg")
        Dim strTarget As String = NewFolder()
        Dim frm As PictureNames.Form1 = StartForm1(NewFolder(), NewFolder())
        PictureNames.SyncSourceSelection(strSource, PictureNames.gstrSourceCats, frm.SourceCatalog, frm.cmbSource)
        PictureNames.SyncTargetSelection(strTarget, PictureNames.gstrTargetCats, frm.TargetCatalog, frm.cmbTarget)
        frm.RadioButton3.Checked = True
        frm.chkClock.Checked = True
        frm.cmbChar.SelectedIndex = 1
        frm.Width = 900
        ' cmdExit saves these choices; the next form is started without StartForm1, so only the
        ' saved settings feed it.
        frm.cmdExit.PerformClick()

        frm = New PictureNames.Form1
        frm.Show()
        Assert.Equal(strSource, frm.SourceCatalog.Text)
        Assert.Equal(strTarget, frm.TargetCatalog.Text)
        Assert.Equal({"a.jpg"}, frm.FromList.Items.Cast(Of String)())
        Assert.True(frm.RadioButton3.Checked)
        Assert.True(frm.chkClock.Checked)
        Assert.Equal("_", frm.cmbChar.Text)
        Assert.Equal(900, frm.Width)
        frm.Close()
    End Sub
End Class
