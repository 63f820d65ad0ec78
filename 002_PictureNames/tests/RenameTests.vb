''' <summary>
''' Checks how Form1 lists source files, moves them between the list and the grid, names them from
''' their dates, copies them and moves on to the next folder. Tests drive the form through its
''' buttons, read grid column 0 (source names) and column 1 (built names), and use Messages to see
''' or answer the boxes shown.
''' </summary>
Public Class RenameTests
    Inherits FormTests

    <Fact>
    Public Sub ListingSkipsThumbsDbAndChosenFolderComesFirst()
        Dim strPhotos As String = PhotoFolder()
        Dim strOther As String = NewFolder("x.jpg")
        Dim frm As PictureNames.Form1 = StartForm1(strPhotos, NewFolder())
        ' Thumbs.db is left out of the four files PhotoFolder makes.
        Assert.Equal({"a.jpg", "b.jpg", "c.MOV"}, frm.FromList.Items.Cast(Of String)())

        PictureNames.SyncSourceSelection(strOther, PictureNames.gstrSourceCats, frm.SourceCatalog, frm.cmbSource)
        ' The newly chosen folder goes to the top of cmbSource and FromList is refilled from it.
        Assert.Equal({strOther, strPhotos}, frm.cmbSource.Items.Cast(Of String)().Take(2))
        Assert.Equal({"x.jpg"}, frm.FromList.Items.Cast(Of String)())

        frm.cmbSource.SelectedIndex = 1
        Assert.Equal(strPhotos, frm.cmbSource.Items(0))
        Assert.Equal(strPhotos, frm.txtFrom.Text)
        Assert.Equal(3, frm.FromList.Items.Count)
        frm.Close()
    End Sub

    <Fact>
    Public Sub FilesMoveToTheGridAndBack()
        Dim frm As PictureNames.Form1 = StartForm1(PhotoFolder(), NewFolder())
        frm.FromList.SelectedItem = "b.jpg"
        frm.cmdRight.PerformClick()
        Assert.Equal({"b.jpg"}, GridColumn(frm, 0))
        Assert.Equal({"a.jpg", "c.MOV"}, frm.FromList.Items.Cast(Of String)())

        frm.cmdAlla.PerformClick()
        Assert.Empty(frm.FromList.Items)
        ' The grid ends as a, b, c, not in the order the rows were added.
        Assert.Equal({"a.jpg", "b.jpg", "c.MOV"}, GridColumn(frm, 0))

        frm.ToListGrid.ClearSelection()
        frm.ToListGrid.Rows(1).Selected = True
        frm.cmdLeft.PerformClick()
        Assert.Equal({"a.jpg", "c.MOV"}, GridColumn(frm, 0))
        Assert.Equal({"b.jpg"}, frm.FromList.Items.Cast(Of String)())
        frm.Close()
    End Sub

    <Fact>
    Public Sub NamesComeFromPhotoDateOrVideoDateAndMarkExistingTargets()
        Dim strPhotos As String = PhotoFolder()
        ' Code page 28591 (ISO-8859-1) maps each byte to one character and back, so the 19 spaces
        ' overwrite the date in place and the file keeps its length.
        Dim encBytes As Text.Encoding = Text.Encoding.GetEncoding(28591)
        ' d.jpg is a.jpg with a blank taken date, and is named by its last-modified date.
        File.WriteAllBytes(Path.Combine(strPhotos, "d.jpg"), encBytes.GetBytes(encBytes.GetString(File.ReadAllBytes(Path.Combine(strPhotos, "a.jpg"))).Replace("2000:02:16 12:00:30", Space(19))))
        File.SetLastWriteTime(Path.Combine(strPhotos, "d.jpg"), New Date(2002, 3, 4))
        Dim frm As PictureNames.Form1 = StartForm1(strPhotos, TargetWithCopyOfB())
        frm.cmdAlla.PerformClick()
        ' c.MOV is named by its last write date, 2001-05-06; b's target already exists in the
        ' target folder, so its name carries the marker.
        Assert.Equal({"2000\200002\20000216.a.jpg", "2000\200001\20000130.b.jpg <-- is already there", "2001\200105\20010506.c.MOV", "2002\200203\20020304.d.jpg"}, GridColumn(frm, 1))
        frm.Close()
    End Sub

    <Fact>
    Public Sub NameThatHoldsItsDateWarnsOnlyOnce()
        Dim strPhotos As String = PhotoFolder()
        File.Copy(Path.Combine(strPhotos, "a.jpg"), Path.Combine(strPhotos, "20000216.x.jpg"))
        File.Copy(Path.Combine(strPhotos, "a.jpg"), Path.Combine(strPhotos, "20000216.y.jpg"))
        ' The flag is shared by every test in the process, so it is cleared here to make this run
        ' give the warning.
        PictureNames.gblnFileNameWithDate = False
        Dim frm As PictureNames.Form1 = StartForm1(strPhotos, NewFolder())
        ' Both copies carry 20000216 in their names, yet one message appears.
        Assert.Equal({"The filename seems to include date already - will warn only once"}, Messages(Sub() frm.cmdAlla.PerformClick()))
        frm.Close()
    End Sub

    <Fact>
    Public Sub EachFolderLevelGivesItsFolders()
        Dim frm As PictureNames.Form1 = StartForm1(PhotoFolder(), NewFolder())
        frm.FromList.SelectedItem = "a.jpg"
        frm.cmdRight.PerformClick()
        ' RadioButton1 to 4 give year, month and day folders, then year and month, then year only,
        ' then no folder, where the name still starts with a backslash.
        frm.RadioButton1.Checked = True
        Assert.Equal("2000\200002\20000216\20000216.a.jpg", GridColumn(frm, 1)(0))
        frm.RadioButton2.Checked = True
        Assert.Equal("2000\200002\20000216.a.jpg", GridColumn(frm, 1)(0))
        frm.RadioButton3.Checked = True
        Assert.Equal("2000\20000216.a.jpg", GridColumn(frm, 1)(0))
        frm.RadioButton4.Checked = True
        Assert.Equal("\20000216.a.jpg", GridColumn(frm, 1)(0))
        frm.Close()
    End Sub

    <Fact>
    Public Sub CopyMakesTheFoldersAndSkipsExistingTargetsSilently()
        Dim strTarget As String = TargetWithCopyOfB()
        Dim frm As PictureNames.Form1 = StartForm1(PhotoFolder(), strTarget)
        frm.cmdAlla.PerformClick()
        ' Copying shows no message, even for b.jpg, whose existing target keeps its text old.
        Assert.Empty(Messages(Sub() frm.cmdCopy.PerformClick()))
        Assert.True(File.Exists(Path.Combine(strTarget, "2000", "200002", "20000216.a.jpg")))
        Assert.Equal("old", File.ReadAllText(Path.Combine(strTarget, "2000", "200001", "20000130.b.jpg")))
        Assert.Equal("c.MOV", File.ReadAllText(Path.Combine(strTarget, "2001", "200105", "20010506.c.MOV")))
        Assert.Equal(0, frm.ToListGrid.Rows.Count)
        frm.Close()
    End Sub

    <Fact>
    Public Sub NextAsksWhenRowsAreLeftThenGoesToTheFirstSubfolderThenTheNextSibling()
        Dim strRoot As String = NewFolder()
        Directory.CreateDirectory(Path.Combine(strRoot, "f1"))
        Directory.CreateDirectory(Path.Combine(strRoot, "f2"))
        ' The test follows the order GetDirectories returns rather than assuming f1 comes before
        ' f2.
        Dim strFolders As String() = My.Computer.FileSystem.GetDirectories(strRoot).ToArray()
        Directory.CreateDirectory(Path.Combine(strFolders(0), "sub"))
        File.WriteAllText(Path.Combine(strFolders(0), "a.txt"), "")
        Dim frm As PictureNames.Form1 = StartForm1(strFolders(0), NewFolder())
        frm.cmdAlla.PerformClick()
        ' a.txt is left in the grid, so Next asks once; answering No keeps the folder.
        Assert.Single(Messages(Sub() frm.cmdNext.PerformClick(), "No"))
        Assert.Equal(strFolders(0), frm.SourceCatalog.Text)
        Assert.Single(Messages(Sub() frm.cmdNext.PerformClick(), "Yes"))
        Assert.Equal(Path.Combine(strFolders(0), "sub"), frm.SourceCatalog.Text)
        ' sub holds no files, so this Next asks nothing and goes on to the folder after
        ' strFolders(0), which also goes first in cmbSource.
        frm.cmdNext.PerformClick()
        Assert.Equal(strFolders(1), frm.SourceCatalog.Text)
        Assert.Equal(strFolders(1), frm.cmbSource.Items(0))
        frm.Close()
    End Sub

    <Fact>
    Public Sub CreateFolderMakesEveryMissingParent()
        Dim strNew As String = NewFolder() & "\x\y"
        Assert.False(PictureNames.blnPathExists(strNew))
        ' Both missing levels x and y are made in one call; a folder that already exists gives
        ' False, and a trailing backslash is accepted.
        Assert.True(PictureNames.blnCreateFolder(strNew))
        Assert.True(PictureNames.blnPathExists(strNew & "\"))
        Assert.False(PictureNames.blnCreateFolder(strNew))
        Assert.True(PictureNames.blnCreateFolder(strNew & "\z\"))
        Assert.True(PictureNames.blnPathExists(strNew & "\z\"))
    End Sub
End Class
