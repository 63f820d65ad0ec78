''' <summary>
''' Checks how each naming option on Form1 changes the name built for one photo in the grid. Each
''' test opens the form on a fresh photo folder, moves a.jpg or b.jpg across and rereads the name
''' after each change. With no option set, a.jpg becomes 2000\200002\20000216.a.jpg, so each
''' expected value shows only what the option under test adds or alters.
''' </summary>
Public Class NameOptionTests
    Inherits FormTests

    ''' <summary>A Form1 on the photo folder with a.jpg (taken 2000-02-16 12:00:30) in the grid.</summary>
    Private Shared Function FormWithPhotoA() As PictureNames.Form1
        Dim frm As PictureNames.Form1 = StartForm1(PhotoFolder(), NewFolder())
        frm.FromList.SelectedItem = "a.jpg"
        frm.cmdRight.PerformClick()
        Return frm
    End Function

    ''' <summary>
    ''' Row 0 is the only row these tests fill.
    ''' </summary>
    Private Shared Function NewName(ByVal frm As PictureNames.Form1) As String
        Return CStr(frm.ToListGrid.Rows(0).Cells("FullName").Value)
    End Function

    <Fact>
    Public Sub ClockAddsTheTimeAfterTheChosenSeparator()
        Dim frm As PictureNames.Form1 = FormWithPhotoA()
        frm.chkClock.Checked = True
        Assert.Equal("2000\200002\20000216.120030.a.jpg", NewName(frm))
        ' Index 0 is the dot above; indexes 1 and 2 give underscore and hyphen, on both sides of
        ' the time.
        frm.cmbChar.SelectedIndex = 1
        Assert.Equal("2000\200002\20000216_120030_a.jpg", NewName(frm))
        frm.cmbChar.SelectedIndex = 2
        Assert.Equal("2000\200002\20000216-120030-a.jpg", NewName(frm))
        frm.Close()
    End Sub

    <Fact>
    Public Sub TextGoesIntoTheFolderOrTheFileName()
        Dim frm As PictureNames.Form1 = FormWithPhotoA()
        frm.chkTextCatalog.Checked = True
        frm.txtTextCatalog.Text = "Trip"
        ' Index 0 adds the text to the month folder and index 1 adds it to the file name after the
        ' date.
        frm.cmbTextCatalog_Filename.SelectedIndex = 0
        Assert.Equal("2000\200002.Trip\20000216.a.jpg", NewName(frm))
        frm.cmbTextCatalog_Filename.SelectedIndex = 1
        Assert.Equal("2000\200002\20000216.Trip.a.jpg", NewName(frm))
        frm.Close()
    End Sub

    <Fact>
    Public Sub FixedDateIsTakenInItsThreeForms()
        Dim frm As PictureNames.Form1 = FormWithPhotoA()
        frm.chkClock.Checked = True
        frm.txtDate.Text = "19991231"
        ' The fixed date replaces the photo's date in the folders and the name, and eight digits
        ' give the time 000000. Each later text is applied by unchecking and checking the box
        ' again.
        frm.chkDate.Checked = True
        Assert.Equal("1999\199912\19991231.000000.a.jpg", NewName(frm))
        frm.txtDate.Text = "19991231 1200"
        frm.chkDate.Checked = False
        frm.chkDate.Checked = True
        Assert.Equal("1999\199912\19991231.120000.a.jpg", NewName(frm))
        frm.txtDate.Text = "19991231 120045"
        frm.chkDate.Checked = False
        frm.chkDate.Checked = True
        Assert.Equal("1999\199912\19991231.120045.a.jpg", NewName(frm))
        frm.Close()
    End Sub

    <Fact>
    Public Sub WrongOrImpossibleFixedDateIsRefused()
        Dim frm As PictureNames.Form1 = FormWithPhotoA()
        ' Seven digits fail with strTxtDate, while 19990231 has the right form but no such day and
        ' fails with strTxtDateInError; the box ends unchecked each time.
        frm.txtDate.Text = "1999123"
        Assert.Equal({PictureNames.My.MySettings.Default.strTxtDate}, Messages(Sub() frm.chkDate.Checked = True))
        Assert.False(frm.chkDate.Checked)
        frm.txtDate.Text = "19990231"
        Assert.Equal({PictureNames.My.MySettings.Default.strTxtDateInError}, Messages(Sub() frm.chkDate.Checked = True))
        Assert.False(frm.chkDate.Checked)
        Assert.Equal("2000\200002\20000216.a.jpg", NewName(frm))
        frm.Close()
    End Sub

    <Fact>
    Public Sub DateShiftAddsYearsThenMonthsThenDays()
        Dim frm As PictureNames.Form1 = StartForm1(PhotoFolder(), NewFolder())
        frm.FromList.SelectedItem = "b.jpg"
        frm.cmdRight.PerformClick()
        frm.chkDateAdjust.Checked = True
        ' b.jpg was taken 2000-01-30; a month on is clamped to 2000-02-29 and a day more gives
        ' 2000-03-01, whereas adding the day first would end at 2000-02-29.
        frm.txtDateAdjustMonths.Text = "1"
        frm.txtDateAdjustDays.Text = "1"
        Assert.Equal("2000\200003\20000301.b.jpg", NewName(frm))
        frm.txtDateAdjustYears.Text = "-1"
        Assert.Equal("1999\199903\19990301.b.jpg", NewName(frm))
        frm.Close()
    End Sub

    <Fact>
    Public Sub TimeShiftNeedsTheClock()
        Dim frm As PictureNames.Form1 = FormWithPhotoA()
        frm.chkTimeAdjust.Checked = True
        frm.txtTimeAdjustHour.Text = "12"
        frm.txtTimeAdjustMin.Text = "1"
        frm.txtTimeAdjustSec.Text = "1"
        Assert.Equal("2000\200002\20000216.a.jpg", NewName(frm))
        frm.chkClock.Checked = True
        ' 12:00:30 plus 12:01:01 is 00:01:31 on the next day, so the date moves too.
        Assert.Equal("2000\200002\20000217.000131.a.jpg", NewName(frm))
        frm.Close()
    End Sub
End Class
