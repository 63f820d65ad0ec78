''' <summary>
''' Renames photos and videos by date while copying them from a source folder to a target folder,
''' optionally sorting them into year, month or day subfolders. cmdCreateLists_Click fills FromList
''' with the source folder's files, cmdRight_Click moves chosen names into ToListGrid, and
''' BuildToList computes each row's new relative name from the EXIF, file or typed date and the
''' option fields. Nearly every option control rebuilds the names at once. cmdCopy_Click then copies
''' each row's source file to its computed name. Form1_Load restores settings, recent folders and
''' window layout, and Form1_FormClosing saves them.
''' </summary>
Public Class Form1
    Public mblnClock As Boolean 'Shall we display clock time?
    Public mblnText As Boolean 'Shall we add Text to the file name?
    ''' <summary>
    ''' True when the first entry of cmbTextCatalog_Filename is chosen; BuildToList then adds the
    ''' extra text to the last date folder instead of the file name.
    ''' </summary>
    Public mblnTextCatalog As Boolean
    Public mblnDate As Boolean 'Shall we use a user defined date instead of the photo taken date?
    ''' <summary>
    ''' Name last clicked in either list. FromList_MouseDoubleClick uses it to move just that entry.
    ''' </summary>
    Public mstrClicked As String
    ''' <summary>
    ''' Tag of the checked catalog-level radio button. BuildToList and the sample picture handle
    ''' "Level", "YearLevel", "MonthLevel" and "DayLevel".
    ''' </summary>
    Public mstrCatalogLevel As String
    Public mstrChar As String = "." 'User choice for separating strings. "." is default
    ''' <summary>
    ''' Set by txtDate_LostFocus when the typed date is valid.
    ''' </summary>
    Public mdatDate As Date
    Public mintTopDiff As Integer
    ''' <summary>
    ''' Appended to a shown target name when that file already exists in the target folder;
    ''' cmdCopy_Click strips it again before copying.
    ''' </summary>
    Private Const strFinns As String = " <-- is already there"
    Public mstrPathExec As String

    ''' <summary>
    ''' Recomputes column FullName for every ToListGrid row from its OrigName cell: a date string,
    ''' an optional folder chain for the catalog level, optional extra text joined with mstrChar,
    ''' then the original name. It reads only form state, so any option handler can call it at any
    ''' time. Each row's name depends only on that row, so rows can be added or removed without
    ''' touching the others.
    ''' </summary>
    Private Sub BuildToList()
        Dim strOrigName, strFileToBe As String
        Dim strClockTime As String
        Dim strPath As String = ""
        Dim lngToCount, lngIx, lngCount As Long
        Dim strDate, strEnding As String

        Cursor.Current = Cursors.WaitCursor

        ' strPath is a single backslash to put between txtTo and the relative name when txtTo
        ' doesn't already end in one. Only the existence check below uses it.
        If txtTo.Text.Length > 0 Then
            If Mid(txtTo.Text, txtTo.Text.Length) <> "\" Then
                strPath = "\"
            End If
        End If

        lngToCount = ToListGrid.Rows.Count
        txtProgress.Visible = True

        With ToListGrid
            For lngIx = 0 To (lngToCount - 1)
                strOrigName = .Rows(lngIx).Cells("OrigName").Value.ToString

                ' The counter feeds the progress text. DoEvents keeps the form painting during a
                ' long rebuild, but it also lets other handlers run in between.
                lngCount = lngCount + 1
                txtProgress.Text = lngCount & " ( " & lngToCount & " )"
                txtProgress.Refresh()
                Application.DoEvents()

                If Not mblnDate Then
                    ' strDateToUse returns "yyyy-MM-dd HH:mm:ss", for example "2021-07-04
                    ' 13:05:09". Removing dashes and colons and turning the space into mstrChar
                    ' "." gives "20210704.130509". Without clock time, only the first 8 characters
                    ' "20210704" remain.
                    strClockTime = strDateToUse(SourceCatalog.Text, strOrigName, lngIx)
                    If Len(strClockTime) < 19 Then
                        strClockTime &= ":00"
                    End If
                    strClockTime = Replace(strClockTime, "-", "")
                    strClockTime = Replace(strClockTime, ":", "")
                    strClockTime = Replace(strClockTime, " ", mstrChar)

                    If Not mblnClock Then
                        strClockTime = Mid(strClockTime, 1, 8)
                    End If
                Else
                    ' A typed date replaces every file's own date. Each of the three accepted
                    ' lengths becomes eight date digits, the separator and six time digits:
                    ' "20000216 1200" becomes "20000216.120000" with ".". Mid then caps the result
                    ' at 15 characters.
                    strClockTime = Trim(txtDate.Text)
                    Select Case strClockTime.Length
                        Case 8 '20000216
                            strClockTime = strClockTime & mstrChar & "000000"
                        Case 13 '20000216 1200
                            strClockTime = Replace(strClockTime, " ", mstrChar) & "00"
                        Case 15 '20000216 120030
                            strClockTime = Replace(strClockTime, " ", mstrChar)
                    End Select
                    strClockTime = Mid(strClockTime, 1, 15)

                    If Not mblnClock Then
                        strClockTime = Mid(strClockTime, 1, 8)
                    End If

                End If

                strDate = ""
                strEnding = ""
                If mblnText Then
                    strEnding = txtTextCatalog.Text
                End If

                ' Builds the subfolder chain from the date digits, each level repeating the prefix
                ' of the one above. For "20210704.130509", YearLevel gives "2021", MonthLevel
                ' gives "2021\202107" and DayLevel gives "2021\202107\20210704". "Level" or an
                ' unmatched value leaves the chain empty.
                Select Case mstrCatalogLevel
                    Case "Level"
                    Case "YearLevel"
                        strDate = Mid(strClockTime, 1, 4)
                    Case "MonthLevel"
                        strDate = Mid(strClockTime, 1, 4) & "\" & Mid(strClockTime, 1, 6)
                    Case "DayLevel"
                        strDate = Mid(strClockTime, 1, 4) & "\" & Mid(strClockTime, 1, 6) & "\" & Mid(strClockTime, 1, 8)
                End Select

                ' Four things must hold for the text to be joined to the last folder: the text
                ' option is on, the folder-text entry is chosen, the text isn't blank, and there
                ' is a date folder. That gives "2021\202107.Trip\". Otherwise the chain just gets
                ' a closing backslash, so the folder part always ends in "\".
                If mblnText And mblnTextCatalog And (Len(Trim(txtTextCatalog.Text)) > 0) And Len(strDate) > 0 Then
                    strDate = strDate & mstrChar & txtTextCatalog.Text & "\"
                Else
                    strDate = strDate & "\"
                End If

                ' A source name that already begins with the computed date string, such as
                ' "20210704.a.jpg" when clock time is off, brings up one message.
                ' gblnFileNameWithDate keeps later rebuilds quiet, and nothing in this form clears
                ' it.
                If InStr(strOrigName, strClockTime) = 1 Then
                    If Not gblnFileNameWithDate Then 'No warning 2nd time
                        MsgBox("The filename seems to include date already - will warn only once")
                    End If
                    gblnFileNameWithDate = True
                End If

                ' Text goes into the file name only when the folder-text entry isn't chosen. With
                ' YearLevel and no clock time this gives "2021\20210704.Trip.a.jpg", against the
                ' plain "2021\20210704.a.jpg".
                If mblnText And Not mblnTextCatalog And (Len(Trim(txtTextCatalog.Text)) > 0) Then
                    strFileToBe = strDate & strClockTime & mstrChar & txtTextCatalog.Text & mstrChar & strOrigName
                Else
                    strFileToBe = strDate & (strClockTime & mstrChar & strOrigName)
                End If

                ' A target file that already exists gets strFinns appended to its shown name. A
                ' lookup error, for example from an invalid path, leaves the name unmarked.
                Try
                    If My.Computer.FileSystem.GetFileInfo(txtTo.Text & strPath & strFileToBe).Exists Then
                        strFileToBe = strFileToBe & strFinns
                    End If
                Catch ex As Exception
                    ' Do nothing.
                End Try

                .Rows(lngIx).Cells("FullName").Value = strFileToBe
            Next
            txtProgress.Visible = False
        End With

        Cursor.Current = Cursors.Default

    End Sub

    ''' <summary>
    ''' Lists a file's details in frmDetails. The metadata listing from ShowDetailsEXIF is kept when
    ''' it contains a Date/Time entry. Otherwise the list is refilled from the Windows shell's
    ''' folder object, with two values for each detail index from 0 to 55. strSource only has to be
    ''' non-empty for the metadata path to run.
    ''' </summary>
    Sub ShowDetails(ByVal strFolder As String, ByVal strFile As String, ByVal strSource As String)
        'strSource is From or To

        If ShowDetailsEXIF(strFolder, strFile, strSource) Then Exit Sub

        Dim objSh As Object 'shell object
        Dim objF As Object 'folder object
        Dim objFi As Object 'file object
        Dim i As Integer

        Try
            objSh = CreateObject("Shell.Application")
            objF = objSh.NameSpace(strFolder & "\")
            objFi = objF.ParseName(strFile)

            frmDetails.lstDetails.Items.Clear()
            frmDetails.lstDetails.Items.Add(strFolder & "\" & strFile & ", OS: " & System.Environment.OSVersion.ToString)

            ' Each index has its own Try, so an index the shell can't supply is skipped instead of
            ' ending the list.
            For i = 0 To 55
                Try
                    With frmDetails.lstDetails.Items
                        .Add(CStr(i) & vbTab & objF.GetDetailsOf(strFile, i).ToString & vbTab & objF.GetDetailsOf(objFi, i).ToString)
                    End With
                Catch
                End Try
            Next i
            frmDetails.Visible = True

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Puts GetAllMetaDataAllTag's text for the file into txtEXIFdetails and copies its lines into
    ''' frmDetails. Returns True only when there is more than one line and the text contains
    ''' "Date/Time". Any null or empty argument returns False before anything is read.
    ''' datGetEXIFdate writes the same box, so it holds whichever file was read last.
    ''' </summary>
    Function ShowDetailsEXIF(ByVal strFolder As String, ByVal strFile As String, ByVal strSource As String) As Boolean
        'strSource is From or To
        Dim blnAllEXIF As Boolean = chkShowDetails.Checked
        Dim obj As NSLibrary1.NS
        Dim strLine As String

        If strFolder Is Nothing Then Return False
        If strFile Is Nothing Then Return False
        If strSource Is Nothing Then Return False
        If Len(strFolder) = 0 Then Return False
        If Len(strFile) = 0 Then Return False
        If Len(strSource) = 0 Then Return False

        obj = New NSLibrary1.NS
        txtEXIFdetails.Text = obj.GetAllMetaDataAllTag(strFolder & "\" & strFile)
        obj = Nothing

        frmDetails.lstDetails.Items.Clear()
        For Each strLine In txtEXIFdetails.Lines
            frmDetails.lstDetails.Items.Add(strLine)
        Next
        If frmDetails.lstDetails.Items.Count <= 1 Then
            Return False
        End If
        If InStr(txtEXIFdetails.Text, "Date/Time") <= 0 Then
            Return False
        End If

        Return True
    End Function

    ''' <summary>
    ''' Reads the creation time through the Scripting.FileSystemObject COM object. Unlike
    ''' datLastModified it has no Try, so a missing file throws to the caller; strDateToUse catches
    ''' this.
    ''' </summary>
    Function datCreated(ByVal strFolder As String, ByVal strFile As String) As Date

        Dim objFSO As Object
        Dim objFile As Object

        objFSO = CreateObject("Scripting.FileSystemObject")
        objFile = objFSO.GetFile(strFolder & "\" & strFile)
        datCreated = objFile.DateCreated

        objFSO = Nothing
        objFile = Nothing

    End Function

    ''' <summary>
    ''' Returns the last-write time through FileDateTime. On any error the result is never assigned,
    ''' so the default Date is returned, which strDateToUse treats as no date.
    ''' </summary>
    Function datLastModified(ByVal strFolder As String, ByVal strFile As String) As Date

        Try
            datLastModified = FileDateTime(strFolder & "\" & strFile)
        Catch ex As Exception
        End Try

    End Function

    ''' <summary>
    ''' Finds the first "Date/Time Original" in the box and skips the 21 characters of "Date/Time
    ''' Original = " to take a 19-character value, such as "2021:07:04 13:05:09". Different spacing
    ''' around "=" would shift the characters taken. Returns Nothing when the tag is absent.
    ''' </summary>
    Function strDatePhotoTakenMetadata(ByVal Text1 As System.Windows.Forms.TextBox) As String

        Dim intDateTakenIx As Integer = 0

        'User may prefer to use Date Acquired or Date created instead of Date taken.
        intDateTakenIx = InStr(Text1.Text, "Date/Time Original")

        If intDateTakenIx > 0 Then
            strDatePhotoTakenMetadata = Mid(Text1.Text, intDateTakenIx + Len("Date/Time Original = "), 19)
        Else
            strDatePhotoTakenMetadata = Nothing
        End If

    End Function

    ''' <summary>
    ''' Cuts fixed positions out of the string and ignores the separators, so "2021:07:04 13:05:09"
    ''' gives 2021, 07, 04, 13, 05 and 09. Each Mid result converts implicitly to a number, so a
    ''' blank or non-numeric field throws; datGetEXIFdate catches that. DateSerial gives midnight of
    ''' the day, and the time parts are then added one at a time.
    ''' </summary>
    Function datEXIFstrToDat(ByVal strEXIFdate As String) As Date

        Dim datTaken As Date
        Dim intYear As Integer
        Dim intMonth As Integer
        Dim intDay As Integer
        Dim dblHour As Double
        Dim dblMin As Double
        Dim dblSec As Double

        intYear = Mid(strEXIFdate, 1, 4)
        intMonth = Mid(strEXIFdate, 6, 2)
        intDay = Mid(strEXIFdate, 9, 2)
        dblHour = Mid(strEXIFdate, 12, 2)
        dblMin = Mid(strEXIFdate, 15, 2)
        dblSec = Mid(strEXIFdate, 18, 2)

        datTaken = DateSerial(intYear, intMonth, intDay)
        datTaken = DateAdd(DateInterval.Hour, dblHour, datTaken)
        datTaken = DateAdd(DateInterval.Minute, dblMin, datTaken)
        datTaken = DateAdd(DateInterval.Second, dblSec, datTaken)

        Return datTaken
    End Function

    ''' <summary>
    ''' Picks one date for a file and returns it as "yyyy-MM-dd HH:mm:ss", the layout BuildToList
    ''' takes apart. Video and BMP extensions use the last-modified time, and other files use their
    ''' EXIF date. A missing date falls back to the last-modified time, then to the creation time.
    ''' Optional date and time shifts come last. lngIndex, when 0 or more, is the ToListGrid row
    ''' whose EXIFdate cell caches the EXIF string.
    ''' </summary>
    Function strDateToUse(ByVal strFolder As String, ByVal strFile As String, Optional ByVal lngIndex As Long = -1) As String
        Dim datDate As Date = Nothing

        Dim objSh As Object 'shell object
        Dim objF As Object 'folder object
        Dim objFi As Object 'file object
        Dim strExt As String

        objSh = CreateObject("Shell.Application")
        objF = objSh.NameSpace(strFolder & "\")
        objFi = objF.ParseName(strFile)

        ' Takes the last four characters in upper case, so "clip.mov" gives ".MOV". A longer
        ' extension, as in "a.jpeg", gives "JPEG" and takes the EXIF branch.
        strExt = UCase(Mid(strFile, strFile.Length - 3))

        If strExt = ".MOV" Or strExt = ".BMP" Or strExt = ".WMV" Or strExt = ".MP4" Or strExt = ".AVI" Then
            Try
                datDate = datLastModified(strFolder, strFile)
            Catch ex As Exception
                ' Nothing
            End Try
        Else
            datDate = datGetEXIFdate(strFolder, strFile, lngIndex)
        End If

        If Not IsDate(datDate) Then datDate = Nothing

        ' The default Date, which the helpers return when they find nothing, counts as no date
        ' here and triggers the next fallback.
        If datDate = Nothing Then
            Try
                datDate = datLastModified(strFolder, strFile)
            Catch ex As Exception
                ' Nothing
            End Try
        End If

        If datDate = Nothing Then
            Try
                datDate = datCreated(strFolder, strFile)
            Catch
            End Try
        End If

        ' Shifts apply only to a found date. Each field is added separately, and a box that is
        ' empty or non-numeric throws in the conversion, so its Catch skips that step. Example:
        ' 2021-07-04 with years 2, months 5 and days 3 becomes 2023-07-04, then 2023-12-04, then
        ' 2023-12-07.
        If datDate <> Nothing Then
            If chkDateAdjust.Checked Then
                If txtDateAdjustYears.ToString.Length <> 0 Then
                    Try
                        datDate = DateAdd(DateInterval.Year, CDbl(txtDateAdjustYears.Text), datDate)
                    Catch
                    End Try
                End If
                If txtDateAdjustMonths.ToString.Length <> 0 Then
                    Try
                        datDate = DateAdd(DateInterval.Month, CDbl(txtDateAdjustMonths.Text), datDate)
                    Catch
                    End Try
                End If

                If txtDateAdjustDays.ToString.Length <> 0 Then
                    Try
                        datDate = DateAdd(DateInterval.Day, CDbl(txtDateAdjustDays.Text), datDate)
                    Catch
                    End Try
                End If

            End If

            ' Time shifts need both clock time and time adjustment checked, the same condition
            ' chkTimeAdjust_CheckedChanged uses to show their boxes. Seconds are converted with
            ' CInt, hours and minutes with CDbl.
            If chkClock.Checked And chkTimeAdjust.Checked Then
                If txtTimeAdjustHour.ToString.Length <> 0 Then
                    Try
                        datDate = DateAdd(DateInterval.Hour, CDbl(txtTimeAdjustHour.Text), datDate)
                    Catch
                    End Try
                End If

                If txtTimeAdjustMin.ToString.Length <> 0 Then
                    Try
                        datDate = DateAdd(DateInterval.Minute, CDbl(txtTimeAdjustMin.Text), datDate)
                    Catch
                    End Try
                End If

                If txtTimeAdjustSec.ToString.Length <> 0 Then
                    Try
                        datDate = DateAdd(DateInterval.Second, CInt(txtTimeAdjustSec.Text), datDate)
                    Catch
                    End Try
                End If

            End If

        End If

        ' When no date was found at all, the default Date formats as "0001-01-01 00:00:00", so the
        ' new name starts with "00010101".
        strDateToUse = Format(datDate, "yyyy-MM-dd HH:mm:ss")
        objFi = Nothing
        objF = Nothing
        objSh = Nothing

    End Function

    ''' <summary>
    ''' Returns a file's EXIF original date as a Date. With a row index it first tries that row's
    ''' EXIFdate cell, and it stores a newly read string there. That way, rebuilding names after
    ''' each option change doesn't read the file's metadata again. With the default index -1 the
    ''' metadata is read on every call.
    ''' </summary>
    Function datGetEXIFdate(ByVal strFolder As String, ByVal strFile As String, Optional ByVal lngIndex As Long = -1) As Date
        Dim strEXIFdate As String = Nothing
        Dim datEXIFdate As Date = Nothing

        If lngIndex >= 0 Then
            If Not ToListGrid.Rows(lngIndex).Cells("EXIFdate").Value Is Nothing Then
                strEXIFdate = ToListGrid.Rows(lngIndex).Cells("EXIFdate").Value.ToString
            End If
        End If

        If strEXIFdate Is Nothing Then
            Try
                Dim obj As NSLibrary1.NS
                obj = New NSLibrary1.NS
                txtEXIFdetails.Text = obj.GetAllMetaDataAllTag(strFolder & "\" & strFile)
                obj = Nothing
                Me.Refresh()
                strEXIFdate = strDatePhotoTakenMetadata(txtEXIFdetails)
                ' Only a found tag is cached. A file without one is read again on the next
                ' rebuild.
                If lngIndex >= 0 And Not strEXIFdate Is Nothing Then
                    ToListGrid.Rows(lngIndex).Cells("EXIFdate").Value = strEXIFdate
                End If

            Catch ex As Exception
            End Try

        End If
        ' A failed or tagless read leaves strEXIFdate as Nothing, and a blank or non-numeric date
        ' fails to convert; either way the default Date is returned.
        If Not strEXIFdate Is Nothing Then
            Try
                datEXIFdate = datEXIFstrToDat(strEXIFdate)
            Catch
            End Try
        End If

        Return datEXIFdate

    End Function

    ''' <summary>
    ''' Returns column 0, the original file name, of the given row, or an empty string if the row or
    ''' cell is missing. cmdCopy_Click joins it to txtFrom to form the copy source.
    ''' </summary>
    Public Function strFileNameOnlyFromToList(ByVal lngIndex As Long) As String
        Dim strFileNameOnly As String

        Try
            strFileNameOnly = ToListGrid.Item(0, CInt(lngIndex)).Value.ToString

        Catch ex As Exception
            strFileNameOnly = ""
        End Try
        Return strFileNameOnly

    End Function

    ''' <summary>
    ''' The source path drives the whole working state. txtFrom mirrors it, both lists are emptied
    ''' and the folder is scanned again, so ToListGrid rows are dropped on every path change,
    ''' including the ones made by cmdNext_Click.
    ''' </summary>
    Private Sub SourceCatalog_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SourceCatalog.TextChanged
        txtFrom.Text = SourceCatalog.Text
        Application.DoEvents()
        Me.Refresh()
        FromList.Items.Clear()
        ToListGrid.Rows.Clear()

        cmdCreateLists_Click(sender, e)

    End Sub

    ''' <summary>
    ''' A non-zero TextLength opens the dialog at the current folder. SyncSourceSelection gets the
    ''' chosen path before SourceCatalog.Text changes, and that change then starts the rescan in
    ''' SourceCatalog_TextChanged.
    ''' </summary>
    Private Sub cmdSource_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSource.Click

        If SourceCatalog.TextLength Then
            FolderBrowserDialog1.SelectedPath = SourceCatalog.Text
        End If

        If FolderBrowserDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            SyncSourceSelection(FolderBrowserDialog1.SelectedPath, gstrSourceCats, SourceCatalog, cmbSource)
            SourceCatalog.Text = FolderBrowserDialog1.SelectedPath
        End If

    End Sub

    ''' <summary>
    ''' Only mirrors the path into txtTo, which BuildToList and cmdCopy_Click read. The existence
    ''' marks in ToListGrid are recomputed only when BuildToList next runs.
    ''' </summary>
    Private Sub TargetCatalog_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TargetCatalog.TextChanged

        txtTo.Text = TargetCatalog.Text

    End Sub

    Private Sub cmdTarget_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdTarget.Click
        If TargetCatalog.TextLength Then
            FolderBrowserDialog1.SelectedPath = TargetCatalog.Text
        End If

        If FolderBrowserDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            SyncTargetSelection(FolderBrowserDialog1.SelectedPath, gstrTargetCats, TargetCatalog, cmbTarget)
            TargetCatalog.Text = FolderBrowserDialog1.SelectedPath
        End If
    End Sub

    ''' <summary>
    ''' RadioButton2, 3 and 4 route to RadioButton1's handler, which reads the level from the
    ''' sender's Tag.
    ''' </summary>
    Private Sub RadioButton4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton4.CheckedChanged
        RadioButton1_CheckedChanged(sender, e)
    End Sub

    Private Sub RadioButton3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton3.CheckedChanged
        RadioButton1_CheckedChanged(sender, e)
    End Sub

    Private Sub RadioButton2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton2.CheckedChanged
        RadioButton1_CheckedChanged(sender, e)
    End Sub
    ''' <summary>
    ''' Runs both for the button being cleared and for the one being checked, so one level change
    ''' rebuilds the names twice. Only the checked sender updates mstrCatalogLevel. A Tag that
    ''' matches none of the four cases leaves the picture as it was and gives no folder chain in
    ''' BuildToList.
    ''' </summary>
    Private Sub RadioButton1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.CheckedChanged

        If sender.checked Then
            mstrCatalogLevel = CType(sender, RadioButton).Tag.ToString
        End If

        Select Case mstrCatalogLevel
            Case "Level"
                PictureBoxSample.Image = My.Resources.CatalogNoneS
            Case "YearLevel"
                PictureBoxSample.Image = My.Resources.CatalogYear
            Case "MonthLevel"
                PictureBoxSample.Image = My.Resources.CatalogMonth
            Case "DayLevel"
                PictureBoxSample.Image = My.Resources.CatalogDay
        End Select

        BuildToList()

    End Sub

    ''' <summary>
    ''' Rescans the top level of the source folder into FromList, keeping names without the folder
    ''' part. Both lists and the two saved combo lists in My.Settings are cleared first. The scan
    ''' works through CurrentDirectory. If that fails, for example for a missing folder, the empty
    ''' Catch leaves both lists empty and shows no message.
    ''' </summary>
    Private Sub cmdCreateLists_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCreateLists.Click
        Dim strShortFileName As String
        Dim strExtension As String
        Dim colFromFiles As System.Collections.ObjectModel.ReadOnlyCollection(Of String)
        Dim lngFilesCount, lngFilesIx As Long
        Dim strFullFiles As String

        Try
            If Not My.Settings.cmbTripList Is Nothing Then
                My.Settings.cmbTripList.Clear()
            End If

            If Not My.Settings.cmbSourceList Is Nothing Then
                My.Settings.cmbSourceList.Clear()
            End If

            FromList.Items.Clear()
            ToListGrid.Rows.Clear()

            ' Setting CurrentDirectory also makes relative paths used later in this process
            ' resolve against the source folder.
            My.Computer.FileSystem.CurrentDirectory = SourceCatalog.Text

            txtProgress.Visible = True
            Me.Refresh()
            Application.DoEvents()

            colFromFiles = My.Computer.FileSystem.GetFiles(My.Computer.FileSystem.CurrentDirectory, FileIO.SearchOption.SearchTopLevelOnly)
            lngFilesCount = colFromFiles.Count
            For Each strFullFiles In colFromFiles

                lngFilesIx = lngFilesIx + 1

                ' Any name ending in "s.db", in any letter case, is left out of the list.
                strExtension = LCase(Strings.Right(strFullFiles, 4))
                If strExtension <> "s.db" Then
                    ' Cuts off the folder and its backslash. With txtFrom "C:\Pics" (7 characters)
                    ' the text starts at 9, so "C:\Pics\a.jpg" becomes "a.jpg". A trailing
                    ' backslash, as in the drive root "D:\", is not counted.
                    strShortFileName = Mid(strFullFiles, Len(txtFrom.Text.TrimEnd(IO.Path.DirectorySeparatorChar)) + 2)
                    FromList.Items.Add(strShortFileName)
                    txtProgress.Text = lngFilesIx & " ( " & lngFilesCount & " )"
                    txtProgress.Refresh()
                    ' The whole form repaints only on every tenth file, while the counter repaints
                    ' on each file.
                    If lngFilesIx Mod 10 = 0 Then
                        Me.Refresh()
                    End If
                    Application.DoEvents()
                End If

            Next
            Me.Refresh()
            SleepmSec(500)
            txtProgress.Visible = False

        Catch
        End Try

    End Sub

    ''' <summary>
    ''' Keeps mblnClock in step and shows the time-adjust box only when clock time is on and no date
    ''' is typed. chkTimeAdjust_CheckedChanged then updates the adjust fields and rebuilds the
    ''' names.
    ''' </summary>
    Private Sub chkClock_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkClock.CheckedChanged
        mblnClock = chkClock.Checked
        chkTimeAdjust.Visible = mblnClock And Not chkDate.Checked
        chkTimeAdjust_CheckedChanged(sender, e)
    End Sub

    ''' <summary>
    ''' The check box only switches the text on or off. cmbTextCatalog_Filename separately decides
    ''' whether the text goes on the folder or into the file name.
    ''' </summary>
    Private Sub chkTextCatalog_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkTextCatalog.CheckedChanged
        mblnText = chkTextCatalog.Checked
        BuildToList()
    End Sub

    ''' <summary>
    ''' Each keystroke rebuilds the names, but only while the text option is on.
    ''' </summary>
    Private Sub txtTextCatalog_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTextCatalog.TextChanged
        If mblnText Then
            BuildToList()
        End If

    End Sub

    ''' <summary>
    ''' A typed date first turns both adjustments off, because BuildToList then skips strDateToUse,
    ''' which is where the adjustments happen. Unchecking them runs their handlers, and each of
    ''' those rebuilds. txtDate_LostFocus then checks the date and rebuilds again.
    ''' </summary>
    Private Sub chkDate_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkDate.CheckedChanged
        mblnDate = chkDate.Checked
        If mblnDate Then
            If chkTimeAdjust.Checked Then
                chkTimeAdjust.Checked = False
            End If
            If chkDateAdjust.Checked Then
                chkDateAdjust.Checked = False
            End If
            chkDateAdjust.Visible = False
            chkTimeAdjust.Visible = False
            txtDate_LostFocus(sender, e)
        Else
            chkDateAdjust.Visible = True
            If chkClock.Checked Then
                chkTimeAdjust.Visible = True
            End If
            BuildToList()
        End If

    End Sub

    ''' <summary>
    ''' Checks txtDate whenever it loses focus while chkDate is on. The digits are regrouped into a
    ''' form IsDate accepts, so "20000202 1200" becomes "2000-02-02 12:00". An impossible date such
    ''' as "20000231" turns chkDate off with strTxtDateInError. A length other than 8, 13 or 15
    ''' turns it off with strTxtDate. The names are rebuilt in every case.
    ''' </summary>
    Private Sub txtDate_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDate.LostFocus
        Dim blnError = False
        Dim strDate As String

        If chkDate.Checked Then
            txtDate.Text = Trim(txtDate.Text)
            Select Case txtDate.Text.Length
                Case 8 '20000202
                    strDate = txtDate.Text
                    strDate = Mid(strDate, 1, 4) & "-" & Mid(strDate, 5, 2) & "-" & Mid(strDate, 7, 2)
                    If IsDate(strDate) Then
                        mdatDate = CDate(strDate)
                    Else
                        blnError = True
                    End If
                Case 13 '20000202 1200
                    strDate = txtDate.Text
                    strDate = Mid(strDate, 1, 4) & "-" & Mid(strDate, 5, 2) & "-" & Mid(strDate, 7, 2) & " " & Mid(strDate, 10, 2) & ":" & Mid(strDate, 12, 2)
                    If IsDate(strDate) Then
                        mdatDate = CDate(strDate)
                    Else
                        blnError = True
                    End If
                Case 15 '20000202 1200+30s
                    strDate = txtDate.Text
                    strDate = Mid(strDate, 1, 4) & "-" & Mid(strDate, 5, 2) & "-" & Mid(strDate, 7, 2) & " " & Mid(strDate, 10, 2) & ":" & Mid(strDate, 12, 2) & ":" & Mid(strDate, 14, 2)
                    If IsDate(strDate) Then
                        mdatDate = CDate(strDate)
                    Else
                        blnError = True
                    End If
                Case Else
                    chkDate.Checked = False
                    MsgBox(My.Settings.strTxtDate)
            End Select
        End If

        If blnError Then
            MsgBox(My.Settings.strTxtDateInError)
            chkDate.Checked = False
        End If

        BuildToList()

    End Sub

    Private Sub txtDate_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDate.TextChanged

    End Sub

    ''' <summary>
    ''' Shows or hides the picture window and refreshes it from the list that last had focus, as
    ''' recorded in gstrCat. The From list is refreshed only while the box is checked. The To branch
    ''' runs either way, but its handler loads pictures only while the box is checked.
    ''' </summary>
    Private Sub chkShowPicture_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkShowPicture.CheckedChanged

        frmPict.Visible = chkShowPicture.Checked

        If chkShowPicture.Checked And gstrCat = "From\" Then
            FromList_SelectedIndexChanged(sender, e)
        ElseIf gstrCat = "To\" Then
            ToListGrid_SelectionChanged(sender, e)
        End If
    End Sub

    Private Sub FromList_ControlAdded(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ControlEventArgs) Handles FromList.ControlAdded

    End Sub

    ''' <summary>
    ''' On a double-click WinForms raises DoubleClick before MouseDoubleClick. The selection is
    ''' cleared here, and FromList_MouseDoubleClick then moves only the clicked entry.
    ''' </summary>
    Private Sub FromList_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FromList.DoubleClick
        FromList.SelectedItems.Clear()
    End Sub

    Private Sub FromList_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FromList.GotFocus
        gstrCat = "From\"
        FromList_SelectedIndexChanged(sender, e)
        chkShowPicture_CheckedChanged(sender, e)
    End Sub

    ''' <summary>
    ''' Remembers the last entry of the selection for the double-click, and makes the From list the
    ''' detail source for chkShowDetails_CheckedChanged.
    ''' </summary>
    Private Sub FromList_MouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles FromList.MouseClick

        If FromList.SelectedItems.Count > 0 Then
            mstrClicked = FromList.SelectedItems(FromList.SelectedItems.Count - 1)
        Else
            mstrClicked = ""
        End If
        gstrDetailSource = "From"

    End Sub

    Private Sub FromList_MouseDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles FromList.MouseDoubleClick
        If mstrClicked.Length > 0 Then
            FromList.SelectedItems.Add(mstrClicked)
            cmdRight_Click(sender, e)
        End If

    End Sub

    ''' <summary>
    ''' With details on, each selection change lists the selected file's metadata. With pictures on,
    ''' the folder, the list control and the index are stored in globals, and frmPict.imgShow loads
    ''' the file from the source folder.
    ''' </summary>
    Private Sub FromList_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FromList.SelectedIndexChanged

        If chkShowDetails.Checked Then
            ShowDetails(txtFrom.Text, CStr(FromList.SelectedItem), "From")
        End If

        If chkShowPicture.Checked And FromList.SelectedItems.Count > 0 Then
            gstrCat = "From\"
            gstrFromCat = txtFrom.Text
            glstCtrl = FromList
            glngIxListBox = FromList.SelectedIndex
            ' Mono's PictureBox throws while an earlier picture is still loading, as All >> selects
            ' one file after another; the picture then comes with the next selection.
            Try
                frmPict.imgShow.ImageLocation = gstrFromCat & IO.Path.DirectorySeparatorChar & FromList.SelectedItems(0).ToString
            Catch
            End Try
            If Not frmPict.Visible Then
                frmPict.Visible = True
            End If
            frmPict.Refresh()
        End If

    End Sub

    ''' <summary>
    ''' Selects every FromList entry with one SetSelected call each, then moves them all with
    ''' cmdRight_Click. The list is hidden meanwhile, but each selection still raises
    ''' FromList_SelectedIndexChanged, so the detail or picture display runs for every file when it
    ''' is on.
    ''' </summary>
    Private Sub cmdAlla_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAlla.Click
        Dim lngFromListIx As Integer
        Dim lngFromFilesCount, lngFromFilesIx As Long

        If FromList.Items.Count > 0 Then
            lngFromFilesCount = FromList.Items.Count
            txtProgress.Visible = True
            FromList.Visible = False
            For lngFromListIx = 0 To FromList.Items.Count - 1
                lngFromFilesIx = lngFromFilesIx + 1
                txtProgress.Text = lngFromFilesIx & " ( " & lngFromFilesCount & " )"
                txtProgress.Refresh()
                Application.DoEvents()
                FromList.SetSelected(lngFromListIx, True)
            Next
        End If
        txtProgress.Visible = False
        cmdRight_Click(sender, e)
        FromList.Visible = True

    End Sub


    ''' <summary>
    ''' Adds one ToListGrid row per selected FromList name. Each Rows.Add re-sorts the grid through
    ''' ToListGrid_RowsAdded, so the new blank row is found by searching for the first empty column
    ''' 0, not by its index. After a final sort, the moved names leave FromList and all names are
    ''' rebuilt.
    ''' </summary>
    Private Sub cmdRight_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRight.Click
        Dim strFileName As String
        Dim strFileName2 As String
        Dim lngFIle As Integer

        For Each strFileName In FromList.SelectedItems
            ToListGrid.Rows.Add(1)
            For Each svDataGridRow As Windows.Forms.DataGridViewRow In ToListGrid.Rows
                If svDataGridRow.Cells(0).Value Is Nothing Then
                    svDataGridRow.Cells(0).Value = strFileName
                    Exit For
                End If
            Next
        Next
        ToListGrid.Sort(ToListGrid.Columns(0), System.ComponentModel.ListSortDirection.Ascending)
        ToListGrid.Refresh()

        ' Always removes the last selected index until none is left, so no removal shifts the
        ' selected indices still to come (Mono's ListBox does not shift them right).
        Do While FromList.SelectedItems.Count > 0
            lngFIle = FromList.SelectedIndices(FromList.SelectedIndices.Count - 1)
            strFileName2 = CStr(FromList.Items(lngFIle))
            FromList.Items.Remove(strFileName2)
            FromList.Refresh()
        Loop

        BuildToList()

    End Sub

    ''' <summary>
    ''' Moves the selected rows back into FromList. The other rows keep their computed names, since
    ''' each name depends only on its own row, so no rebuild runs.
    ''' </summary>
    Private Sub cmdLeft_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdLeft.Click
        Dim strFileName As String
        Dim svDataGridRow As System.Windows.Forms.DataGridViewRow

        If ToListGrid.SelectedRows.Count > 0 Then
            For Each svDataGridRow In ToListGrid.SelectedRows
                If Not svDataGridRow.Cells(0).Value Is Nothing Then
                    strFileName = svDataGridRow.Cells(0).Value.ToString
                    FromList.Items.Add(strFileName)
                    ToListGrid.Rows.Remove(svDataGridRow)
                End If
            Next
            ToListGrid.Refresh()
            FromList.Refresh()
            ToListGrid.Refresh()
        End If

    End Sub


    ''' <summary>
    ''' Copies each ToListGrid row's source file to its computed name under txtTo, then empties the
    ''' grid. The navigation, list and path controls are disabled during the loop, because DoEvents
    ''' lets other events run between copies.
    ''' </summary>
    Private Sub cmdCopy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCopy.Click
        Dim lngIx As Integer
        Dim lngFrom, lngTo As Long
        Dim strOrigFileName As String
        Dim lngFilePathLenIx As Integer
        Dim strFilePath As String = ""
        Dim strOrigFullName As String
        Dim strFinalFullName As String = ""

        Cursor.Current = Cursors.WaitCursor 'Hourglass

        cmdExit.Enabled = False
        cmdSource.Enabled = False
        cmdLeft.Enabled = False
        cmdRight.Enabled = False
        cmdTarget.Enabled = False
        chkShowPicture.Enabled = False
        cmdNext.Enabled = False
        cmdAlla.Enabled = False
        cmdCreateLists.Enabled = False
        cmbSource.Enabled = False
        cmbTarget.Enabled = False
        ToListGrid.Enabled = False
        txtFrom.Enabled = False
        txtTo.Enabled = False

        txtProgress.Visible = True
        With ToListGrid
            lngTo = .Rows.Count

            For lngIx = 0 To .Rows.Count - 1
                lngFrom = lngFrom + 1
                txtProgress.Text = lngFrom & " ( " & lngTo & " )"
                txtProgress.Refresh()
                Application.DoEvents()

                ' Column 1 holds the relative target name, and removing strFinns lets a marked row
                ' still copy to the bare name. With txtTo "D:\Out" and
                ' "2021\202107\20210704.a.jpg", the target is "D:\Out\2021\202107\20210704.a.jpg".
                strOrigFileName = .Rows(lngIx).Cells(1).Value.ToString
                strOrigFileName = Replace(strOrigFileName, strFinns, "")
                strFinalFullName = txtTo.Text & "\" & strOrigFileName
                strOrigFullName = txtFrom.Text & "\" & strFileNameOnlyFromToList(lngIx)

                ' The folder is everything before the last backslash, "D:\Out\2021\202107" in that
                ' example. It is created when missing. If it can't be created, a message ends the
                ' loop, and the rows not yet copied are still cleared from the grid afterwards.
                lngFilePathLenIx = InStrRev(strFinalFullName, "\")
                strFilePath = Mid(strFinalFullName, 1, lngFilePathLenIx - 1)

                If Not blnPathExists(strFilePath) Then 'If path does not exist
                    If Not blnCreateFolder(strFilePath) Then
                        MsgBox("Cannot create " & strFilePath, MsgBoxStyle.Critical)
                        Exit For
                    End If
                End If

                ' CopyFile is called without overwrite, so an existing target throws. Messages
                ' containing " already exists" are not shown and such files stay as they are. Any
                ' other failure is reported and the loop goes on.
                Try
                    My.Computer.FileSystem.CopyFile(strOrigFullName, strFinalFullName)
                Catch ex As Exception
                    If InStr(ex.Message, " already exists") = 0 Then
                        MsgBox(ex.Message & vbCrLf & "when copying " & vbCrLf & strOrigFullName & " to " & vbCrLf & strOrigFileName, vbCritical, "Warning:")
                    End If
                Finally
                End Try
            Next
        End With
        ToListGrid.Rows.Clear()

        cmdExit.Enabled = True
        cmdSource.Enabled = True
        cmdLeft.Enabled = True
        cmdRight.Enabled = True
        cmdTarget.Enabled = True
        chkShowPicture.Enabled = True
        cmdNext.Enabled = True
        cmdAlla.Enabled = True
        cmdCreateLists.Enabled = True
        cmbSource.Enabled = True
        cmbTarget.Enabled = True
        ToListGrid.Enabled = True
        txtFrom.Enabled = True
        txtTo.Enabled = True

        Cursor.Current = Cursors.Default 'Normal
        txtProgress.Visible = False

    End Sub


    ''' <summary>
    ''' Moves SourceCatalog to the next folder in a depth-first walk. It takes the first subfolder
    ''' of the current folder if there is one. Otherwise it takes the folder after the current one
    ''' in its parent's listing, climbing a level each time the current folder was last. Unfinished
    ''' ToListGrid rows would be cleared by the rescan, so the user must confirm first.
    ''' </summary>
    Private Sub cmdNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNext.Click
        'Next source folder

        Dim strSourcePath As String
        Dim strPath As String
        Dim strNextPath As String
        Dim blnFound As Boolean

        If ToListGrid.Rows.Count > 0 Then
            If MsgBoxResult.Yes <> MsgBox("All has not been copied from the To-list" & Chr(13) & Chr(10) & "Do you want next folder anyhow? ", MsgBoxStyle.YesNo, "WARNING!") Then
                Exit Sub
            End If
        End If

        strSourcePath = SourceCatalog.Text
        My.Computer.FileSystem.CurrentDirectory = strSourcePath

        Try
            ' Any subfolder wins at once, and the first one GetDirectories returns becomes the new
            ' source. A listing error, such as no access, falls through to the sibling search.
            For Each strNextPath In My.Computer.FileSystem.GetDirectories(strSourcePath)
                SyncSourceSelection(strNextPath, gstrSourceCats, SourceCatalog, cmbSource)
                SourceCatalog.Text = strNextPath
                Exit Sub
            Next

        Catch ex As Exception
        End Try

        strPath = strSourcePath
        strNextPath = Mid(strSourcePath, 1, InStrRev(strSourcePath, IO.Path.DirectorySeparatorChar) - 1)
        blnFound = False
        ' Example: from "C:\Pics\2020" with no subfolders, "C:\Pics" is listed and the entry after
        ' "C:\Pics\2020" is chosen. If "C:\Pics\2020" is last, climbing would reach "C:", and a
        ' path of two characters or fewer ends the search with the message.
        Do While strNextPath.Length > 2
            blnFound = False
            For Each strPath In My.Computer.FileSystem.GetDirectories(strNextPath)
                If blnFound Then
                    SyncSourceSelection(strPath, gstrSourceCats, SourceCatalog, cmbSource)
                    SourceCatalog.Text = strPath
                    Exit Sub
                End If
                If strPath = strSourcePath Then
                    blnFound = True
                End If
            Next

            strSourcePath = strNextPath
            strNextPath = Mid(strSourcePath, 1, InStrRev(strSourcePath, IO.Path.DirectorySeparatorChar) - 1)
        Loop
        MsgBox("No more catalogs here !")

    End Sub

    Private Sub cmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Toggles the three settings panels and moves pnlWork up under the button or down under
    ''' pnlAdjust. The button text follows the position, and Form1_Resize then redoes the sizes that
    ''' depend on pnlWork.Top.
    ''' </summary>
    Private Sub cmdShowSettings_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdShowSettings.Click
        Panel1.Visible = Not Panel1.Visible
        Panel2.Visible = Not Panel2.Visible
        pnlAdjust.Visible = Not pnlAdjust.Visible

        Dim varTopWorkMax As Integer = cmdShowSettings.Top + cmdShowSettings.Height + 3
        If pnlWork.Top <> varTopWorkMax Then
            pnlWork.Top = varTopWorkMax
            cmdShowSettings.Text = "Show settings!"
        Else
            pnlWork.Top = pnlAdjust.Top + pnlAdjust.Height + 3
            cmdShowSettings.Text = "Hide settings!"
        End If

        Form1_Resize(sender, e)

    End Sub

    ''' <summary>
    ''' Saves to My.Settings the paths, recent folder lists, options, separator, catalog level and
    ''' window geometry. The recent lists are ordered by SortStringCollection with the combo's
    ''' selected text, then copied whole into the settings collections. Save is the last step, so
    ''' any earlier failure shows one message and nothing is written.
    ''' </summary>
    Private Sub Form1_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try
            My.Settings.TargetCatalog = TargetCatalog.Text
            My.Settings.SourceCatalog = SourceCatalog.Text

            SortStringCollection(gstrSourceCats, cmbSource.SelectedText)
            My.Settings.strSourceCats.Clear()
            My.Settings.strSourceCats.AddRange(gstrSourceCats)

            SortStringCollection(gstrTargetCats, cmbTarget.SelectedText)
            My.Settings.strTargetCats.Clear()
            My.Settings.strTargetCats.AddRange(gstrTargetCats)

            My.Settings.txtDate = txtDate.Text
            My.Settings.txtTextCatalog = txtTextCatalog.Text
            ' SelectedItem is read only when the combo has text.
            If cmbTextCatalog_Filename.Text.Length() <> 0 Then My.Settings.strTextCatalog_Filename = cmbTextCatalog_Filename.SelectedItem.ToString
            My.Settings.chkDate = chkDate.Checked
            My.Settings.chkDateAdjust = chkDateAdjust.Checked
            My.Settings.txtDateAdjustYears = txtDateAdjustYears.Text
            My.Settings.txtDateAdjustMonths = txtDateAdjustMonths.Text
            My.Settings.txtDateAdjustDays = txtDateAdjustDays.Text
            My.Settings.chkTextCatalog = chkTextCatalog.Checked
            My.Settings.chkTimeAdjust = chkTimeAdjust.Checked
            My.Settings.txtTimeAdjustHour = txtTimeAdjustHour.Text
            My.Settings.txtTimeAdjustMin = txtTimeAdjustMin.Text
            My.Settings.txtClockAdjustSec = txtTimeAdjustSec.Text()
            My.Settings.chkClock = chkClock.Checked
            My.Settings.chkShowPicture = chkShowPicture.Checked
            My.Settings.strCatalogLevel = mstrCatalogLevel
            My.Settings.strChar = mstrChar

            My.Settings.lngTopMainForm = Me.Top
            My.Settings.lngLeftMainForm = Me.Left

            My.Settings.lngHeightMainForm = Me.Height

            My.Settings.lngWidthMainForm = Me.Width

            My.Settings.FormMaximized = (Me.WindowState = FormWindowState.Maximized)

            ' The wizard overlays are hidden and the step reset to 0 before saving, so the next
            ' session starts without the wizard.
            txt1.Visible = False
            btnExitWiz.Visible = False
            btnNext.Visible = False
            btnPrev.Visible = False
            My.Settings.WizardState = 0

            My.Settings.Save()
        Catch
            MsgBox("Something wrong when saving settings")
        End Try
    End Sub

    ''' <summary>
    ''' Runs Upgrade only while MustUpgrade is set, then clears and saves the flag. Form1_Load calls
    ''' it before Reload, so the upgraded values are the ones read.
    ''' </summary>
    Sub UpgradeMySettings()
        'It seems to be a bug that My.Settings.MustUpgrade is never set to False.
        'The sample empdocs does set it to False, but still gives the prompt !?
        'So I set it to False after Upgrade().
        If My.Settings.MustUpgrade Then
            My.Settings.Upgrade()
            My.Settings.MustUpgrade = False
            My.Settings.Save()
        End If
    End Sub

    ''' <summary>
    ''' Restores the window, fills the source and target combos from My.Settings and sets each
    ''' option control from saved values. Setting controls fires their change handlers, so names may
    ''' be rebuilt several times while loading. Assigning SourceCatalog.Text starts the first folder
    ''' scan.
    ''' </summary>
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim intSourceCount As Integer
        Dim intTargetCount As Integer
        Dim strPath As String
        Dim strFileContents As String

        UpgradeMySettings()
        My.Settings.Reload()

        ' A stored height above 10 means geometry was saved before. Otherwise the window takes the
        ' screen's working height less 20.
        If My.Settings.lngHeightMainForm > 10 Then
            Me.Top = My.Settings.lngTopMainForm

            Me.Left = My.Settings.lngLeftMainForm

            Me.Height = My.Settings.lngHeightMainForm

            Me.Width = My.Settings.lngWidthMainForm
        Else
            Me.Height = Screen.PrimaryScreen.WorkingArea.Height - 20
        End If

        If My.Settings.FormMaximized Then
            Me.WindowState = FormWindowState.Maximized
        End If


        gblnFullVersion = False
        gblnTestFullVersion = False
        ' The extra panels are shown only when the file LANRELIA under strPathToData() contains
        ' exactly "TRUE".
        If My.Settings.LANRELIA Then
            Try
                strFileContents = My.Computer.FileSystem.ReadAllText(strPathToData() & "LANRELIA")
                If strFileContents = "TRUE" Then
                    gblnFullVersion = True
                    gblnTestFullVersion = False
                End If
            Catch
            End Try

        End If

        If gblnFullVersion Or gblnTestFullVersion Then
            pnlAdjust.Visible = True
            chkShowDetails.Visible = True
        Else
            pnlAdjust.Visible = False
            chkShowDetails.Visible = False
        End If

        Try
            intSourceCount = My.Settings.strSourceCats.Count
        Catch ex As Exception
            intSourceCount = 0
        End Try
        ' An empty saved list gets the last source path or, if there is none, the user's Pictures
        ' folder, and is saved at once, so SelectedIndex = 0 below has an entry.
        If intSourceCount = 0 Then
            If My.Settings.SourceCatalog <> Nothing Then
                My.Settings.strSourceCats.Add(My.Settings.SourceCatalog)
            Else
                My.Settings.strSourceCats.Add(My.Computer.FileSystem.SpecialDirectories.MyPictures)
            End If
            My.Settings.Save()
            intSourceCount = 1
        End If

        If intSourceCount > 0 Then
            intSourceCount = 0
            ' Blank entries are skipped, so gstrSourceCats holds the saved paths packed from index
            ' 0.
            For Each strPath In My.Settings.strSourceCats
                If strPath <> Nothing Then
                    gstrSourceCats(intSourceCount) = strPath
                    intSourceCount += 1
                End If
            Next
        End If

        For Each strPath In gstrSourceCats
            If strPath <> Nothing Then
                cmbSource.Items.Add(strPath)
            End If
        Next
        ' Selecting index 0 doesn't reach SyncSourceSelection, because
        ' cmbSource_SelectedIndexChanged skips index 0. Assigning SourceCatalog.Text starts the
        ' scan through SourceCatalog_TextChanged.
        cmbSource.SelectedIndex = 0
        SourceCatalog.Text = cmbSource.SelectedItem.ToString

        Try
            intTargetCount = My.Settings.strTargetCats.Count
        Catch ex As Exception
            intTargetCount = 0
        End Try
        ' A single "EMPTY" entry is replaced in place by the Documents folder. The count stays at
        ' 1, so the seeding below is skipped.
        If intTargetCount = 1 AndAlso My.Settings.strTargetCats(0) = "EMPTY" Then
            'Convert to Microsoft.FX.1.1 configuration
            My.Settings.strTargetCats(0) = My.Computer.FileSystem.SpecialDirectories.MyDocuments

        End If
        If intTargetCount = 0 Then
            If My.Settings.TargetCatalog <> Nothing Then
                My.Settings.strTargetCats.Add(My.Settings.TargetCatalog)
            Else
                My.Settings.strTargetCats.Add(My.Computer.FileSystem.SpecialDirectories.MyDocuments)
            End If
            My.Settings.Save()
            intTargetCount = 1
        End If

        If intTargetCount > 0 Then
            intTargetCount = 0
            For Each strPath In My.Settings.strTargetCats
                If strPath <> Nothing Then
                    gstrTargetCats(intTargetCount) = strPath
                    intTargetCount += 1
                End If
            Next
        End If

        For Each strPath In gstrTargetCats
            If strPath <> Nothing Then
                cmbTarget.Items.Add(strPath)
            End If
        Next

        ' With no entries, SelectedIndex = 0 throws and -1 is used instead. TargetCatalog is
        ' filled only when an entry is selected.
        Try
            cmbTarget.SelectedIndex = 0
        Catch ex As Exception
            cmbTarget.SelectedIndex = -1
        End Try
        If cmbTarget.SelectedIndex = 0 Then
            TargetCatalog.Text = cmbTarget.SelectedItem.ToString
        End If


        txtDateAdjustYears.Text = My.Settings.txtDateAdjustYears
        txtDateAdjustMonths.Text = My.Settings.txtDateAdjustMonths
        txtDateAdjustDays.Text = My.Settings.txtDateAdjustDays
        txtTimeAdjustHour.Text = My.Settings.txtTimeAdjustHour
        txtTimeAdjustMin.Text = My.Settings.txtTimeAdjustMin
        txtTimeAdjustSec.Text = My.Settings.txtClockAdjustSec

        txtDate.Text = My.Settings.txtDate
        txtTextCatalog.Text = My.Settings.txtTextCatalog
        If My.Settings.strTextCatalog_Filename.Length() <> 0 Then cmbTextCatalog_Filename.Text = My.Settings.strTextCatalog_Filename

        chkDate.Checked = My.Settings.chkDate

        ' The text option, both adjustments, pictures and details always start unchecked, whatever
        ' was saved for them.
        chkTextCatalog.Checked = False

        ' Setting False first makes CheckedChanged fire whenever the saved value is True, so
        ' chkClock_CheckedChanged sets mblnClock and the time-adjust controls.
        chkClock.Checked = False
        chkClock.Checked = My.Settings.chkClock

        chkDateAdjust.Checked = False
        chkTimeAdjust.Checked = False

        chkShowPicture.Checked = False

        chkShowDetails.Checked = False

        ' Each button is checked when its Tag matches the saved level, and each change runs
        ' RadioButton1_CheckedChanged. mstrCatalogLevel is still set directly, so a saved value
        ' that matches no Tag is kept.
        RadioButton1.Checked = (RadioButton1.Tag.ToString = My.Settings.strCatalogLevel)
        RadioButton2.Checked = (RadioButton2.Tag.ToString = My.Settings.strCatalogLevel)
        RadioButton3.Checked = (RadioButton3.Tag.ToString = My.Settings.strCatalogLevel)
        RadioButton4.Checked = (RadioButton4.Tag.ToString = My.Settings.strCatalogLevel)
        mstrCatalogLevel = My.Settings.strCatalogLevel

        cmbChar.Text = My.Settings.strChar

        Me.AutoScroll = True
        txt1.Visible = False
        btnExitWiz.Visible = False
        btnNext.Visible = False
        btnPrev.Visible = False
        My.Settings.WizardState = 0
    End Sub

    ''' <summary>
    ''' Lays out FromList and ToListGrid as two equal columns, with the move and copy buttons
    ''' centred between them. The width used is never below lblDate.Right + 17. Example: form width
    ''' 1200, cmdCopy.Width 100 and screen width 1920 give txtFrom.Width = 550 - 63 = 487 and
    ''' txtTo.Left = 1200 - 487 - 100 + 64 = 677.
    ''' </summary>
    Private Sub Form1_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        Dim varSpace As Integer = 17
        Dim varSpace2 As Integer = 43

        Dim varMaxWidth As Integer
        If Me.Width > (lblDate.Right + varSpace) Then
            varMaxWidth = Me.Width
        Else
            varMaxWidth = lblDate.Right + varSpace
        End If

        pnlWork.Width = varMaxWidth
        txtFrom.Width = CInt((varMaxWidth - cmdCopy.Width) / 2) - CInt(Screen.PrimaryScreen.WorkingArea.Width / (1.8 * varSpace))
        FromList.Width = txtFrom.Width

        txtTo.Left = 0
        ToListGrid.Left = 0
        txtTo.Left = varMaxWidth - txtFrom.Width - cmdCopy.Width + CInt(Screen.PrimaryScreen.WorkingArea.Width / (0.7 * varSpace2))
        ToListGrid.Left = txtTo.Left

        txtTo.Width = txtFrom.Width
        ToListGrid.Width = txtFrom.Width

        ' The centre line is the middle of the gap between the lists. With FromList.Left at 0 in
        ' the example, (0 + 487 + 677) / 2 = 582.
        Dim lngLeftCenter As Long = (FromList.Left + FromList.Width + ToListGrid.Left) / 2

        cmdAlla.Left = lngLeftCenter - (cmdAlla.Width / 2)
        txtProgress.Left = lngLeftCenter - (txtProgress.Width / 2)

        cmdRight.Left = lngLeftCenter - (cmdRight.Width / 2)
        cmdLeft.Left = lngLeftCenter - (cmdLeft.Width / 2)
        cmdCopy.Left = lngLeftCenter - (cmdCopy.Width / 2)
        cmdNext.Left = lngLeftCenter - (cmdNext.Width / 2)

        cmdAllowMove.Left = lngLeftCenter - (cmdAllowMove.Width / 2)


        chkShowPicture.Left = cmdAlla.Left
        chkShowDetails.Left = chkShowPicture.Left

        ' Both lists get one height: the form height less pnlWork.Top, their own Top and 55.
        pnlWork.Height = Me.Height - pnlWork.Top - 40
        FromList.Height = Me.Height - pnlWork.Top - FromList.Top - 55
        ToListGrid.Height = FromList.Height
        Me.Refresh()
    End Sub

    ''' <summary>
    ''' A cleared selection (index -1) makes SelectedItem Nothing, and ToString then throws. The
    ''' Catch keeps the previous separator.
    ''' </summary>
    Private Sub cmbChar_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbChar.SelectedIndexChanged
        Try
            mstrChar = Me.cmbChar.SelectedItem.ToString
            BuildToList()
        Catch
            'Do nothing
        End Try
    End Sub

    ''' <summary>
    ''' Scrolling also redoes the layout, and so does the form's first showing below.
    ''' </summary>
    Private Sub Form1_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles MyBase.Scroll
        Form1_Resize(sender, e)
    End Sub

    Private Sub Form1_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        Form1_Resize(sender, e)
    End Sub

    ''' <summary>
    ''' To-list details also come from txtFrom, because a row's file exists only in the source
    ''' folder until it is copied. With nothing selected in either list the box unchecks itself,
    ''' which runs this handler again and hides frmDetails.
    ''' </summary>
    Private Sub chkShowDetails_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkShowDetails.CheckedChanged

        If chkShowDetails.Checked Then
            If Not frmDetails.Visible Then
                frmDetails.Visible = True
            End If
        Else
            frmDetails.Visible = False
        End If
        If frmDetails.Visible Then
            If gstrDetailSource = "From" And FromList.SelectedIndices.Count > 0 Then
                ShowDetails(txtFrom.Text, CStr(FromList.SelectedItem), gstrDetailSource)
            ElseIf ToListGrid.SelectedRows.Count > 0 Then
                ShowDetails(txtFrom.Text, ToListGrid.SelectedRows(0).Cells(0).Value.ToString, gstrDetailSource)
            Else
                chkShowDetails.Checked = False
            End If
        End If

    End Sub

    Private Sub cmdAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAbout.Click
        AboutBox2.Show()

    End Sub

    Private Sub ToListGrid_CellContentDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles ToListGrid.CellContentDoubleClick
    End Sub

    ''' <summary>
    ''' Only a single selected row moves, and never past either end. The swap carries all column
    ''' values, including the computed name, so no rebuild is needed.
    ''' </summary>
    Private Sub cmdMoveRowUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdMoveRowUp.Click
        If ToListGrid.SelectedRows.Count <> 1 Then Exit Sub

        If ToListGrid.CurrentRow.Index = 0 Then Exit Sub

        SwapRows(ToListGrid.CurrentRow.Index, ToListGrid.CurrentRow.Index - 1)
    End Sub

    Private Sub cmdMoveRowDown_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdMoveRowDown.Click
        If ToListGrid.SelectedRows.Count <> 1 Then Exit Sub

        If ToListGrid.CurrentRow.Index = ToListGrid.Rows.Count - 1 Then Exit Sub

        SwapRows(ToListGrid.CurrentRow.Index, ToListGrid.CurrentRow.Index + 1)
    End Sub

    ''' <summary>
    ''' Moves a grid row by swapping its cell values with those of the row at intTo, since adding
    ''' rows would re-sort the grid in ToListGrid_RowsAdded. The moved row stays selected.
    ''' </summary>
    Private Sub SwapRows(ByVal intFrom As Integer, ByVal intTo As Integer)
        Dim objValue As Object
        Dim intCol As Integer

        For intCol = 0 To ToListGrid.Columns.Count - 1
            objValue = ToListGrid.Rows(intFrom).Cells(intCol).Value
            ToListGrid.Rows(intFrom).Cells(intCol).Value = ToListGrid.Rows(intTo).Cells(intCol).Value
            ToListGrid.Rows(intTo).Cells(intCol).Value = objValue
        Next
        ToListGrid.CurrentCell = ToListGrid.Rows(intTo).Cells(0)
    End Sub

    Private Sub cmdAllowMove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAllowMove.Click
        'Enable order change when time is included in the name.
        If chkClock.Checked Then
            cmdMoveRowUp.Visible = True
            lblMoveRowUp.Visible = True
            cmdMoveRowDown.Visible = True
            lblMoveRowDown.Visible = True
        Else
            MsgBox("Can move rows only if time included in the name.")
        End If

    End Sub

    ''' <summary>
    ''' Entry 0 puts the text on the date folder. Any other entry, or none, puts it into the file
    ''' name.
    ''' </summary>
    Private Sub cmbTextCatalog_Filename_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbTextCatalog_Filename.SelectedIndexChanged
        Try
            Me.mblnTextCatalog = (cmbTextCatalog_Filename.SelectedIndex = 0)
            If mblnText Then
                BuildToList()
            End If
        Catch
            'Do nothing
        End Try

    End Sub

    ''' <summary>
    ''' Records the first selected row's original name, makes the To list the detail source, then
    ''' moves all selected rows back through cmdLeft_Click.
    ''' </summary>
    Private Sub ToListGrid_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ToListGrid.MouseDoubleClick
        If ToListGrid.SelectedRows.Count Then
            For Each svDataGridRow As Windows.Forms.DataGridViewRow In ToListGrid.SelectedRows
                If svDataGridRow.Cells(0).Value Is Nothing Then
                    mstrClicked = ""
                Else
                    mstrClicked = svDataGridRow.Cells(0).Value.ToString
                End If
                gstrDetailSource = "To"
                Exit For

            Next
        End If
        cmdLeft_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Unlike the double-click, this records column 1, the computed target name.
    ''' </summary>
    Private Sub ToListGrid_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ToListGrid.MouseClick
        Dim svDataGridRow As System.Windows.Forms.DataGridViewRow

        If ToListGrid.SelectedRows.Count > 0 Then
            For Each svDataGridRow In ToListGrid.SelectedRows
                If Not svDataGridRow.Cells(1).Value Is Nothing Then
                    mstrClicked = svDataGridRow.Cells(1).Value.ToString
                Else
                    mstrClicked = ""
                End If
                gstrDetailSource = "To"
                Exit For
            Next
        End If

    End Sub

    ''' <summary>
    ''' The preview loads from txtFrom with the row's original name, not from the target. The
    ''' globals record the grid and row for the picture window. Errors, such as no selected row, are
    ''' swallowed.
    ''' </summary>
    Private Sub ToListGrid_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToListGrid.SelectionChanged
        If chkShowDetails.Checked Then
            Try
                ShowDetails(txtFrom.Text, ToListGrid.SelectedRows(0).Cells(0).Value.ToString, "To")
            Catch

            End Try
        End If

        If chkShowPicture.Checked And ToListGrid.SelectedRows.Count > 0 And ToListGrid.Rows.Count > 0 Then
            Try
                gstrCat = "To\"
                gstrFromCat = txtFrom.Text
                gstrToCat = txtTo.Text

                glstCtrlDataGrid = ToListGrid
                glngIxListBox = ToListGrid.SelectedRows(0).Index
                frmPict.imgShow.ImageLocation = gstrFromCat & IO.Path.DirectorySeparatorChar & ToListGrid.SelectedRows(0).Cells(0).Value.ToString
                If Not frmPict.Visible Then
                    frmPict.Visible = True
                End If
            Catch

            End Try
        End If
    End Sub

    ''' <summary>
    ''' Every added row re-sorts the grid by column 0 ascending, which is why cmdRight_Click looks
    ''' up its blank row by searching.
    ''' </summary>
    Private Sub ToListGrid_RowsAdded(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowsAddedEventArgs) Handles ToListGrid.RowsAdded
        ToListGrid.Sort(ToListGrid.Columns(0), System.ComponentModel.ListSortDirection.Ascending)
    End Sub

    ''' <summary>
    ''' Makes the To list the current picture source, then refreshes the detail and picture display
    ''' for it.
    ''' </summary>
    Private Sub ToListGrid_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToListGrid.GotFocus
        gstrCat = "To\"
        ToListGrid_SelectionChanged(sender, e)
        chkShowPicture_CheckedChanged(sender, e)
    End Sub

    ''' <summary>
    ''' Shows the date-adjust fields along with the check box. strDateToUse reads the fields only
    ''' while the box is checked, so the names are rebuilt either way.
    ''' </summary>
    Private Sub chkDateAdjust_CheckedChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkDateAdjust.CheckedChanged
        Dim blnChecked As Boolean = chkDateAdjust.Checked
        lblDateAdjustYears.Visible = blnChecked
        txtDateAdjustYears.Visible = blnChecked
        lblDateAdjustMonths.Visible = blnChecked
        txtDateAdjustMonths.Visible = blnChecked
        lblDateAdjustDays.Visible = blnChecked
        txtDateAdjustDays.Visible = blnChecked
        BuildToList()

    End Sub

    ''' <summary>
    ''' The time fields appear only when clock time is on as well, matching the condition
    ''' strDateToUse uses to apply them.
    ''' </summary>
    Private Sub chkTimeAdjust_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkTimeAdjust.CheckedChanged
        Dim blnChecked As Boolean = chkClock.Checked And chkTimeAdjust.Checked
        lblTimeAdjustHour.Visible = blnChecked
        txtTimeAdjustHour.Visible = blnChecked
        lblTimeAdjustMin.Visible = blnChecked
        txtTimeAdjustMin.Visible = blnChecked
        lblTimeAdjustSec.Visible = blnChecked
        txtTimeAdjustSec.Visible = blnChecked
        BuildToList()

    End Sub

    ''' <summary>
    ''' Each adjustment box rebuilds all names on every keystroke. A blank or half-typed value fails
    ''' to convert, and strDateToUse skips it.
    ''' </summary>
    Private Sub txtTimeAdjustSec_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTimeAdjustSec.TextChanged
        BuildToList()

    End Sub

    Private Sub txtDateAdjustYears_TextChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDateAdjustYears.TextChanged
        BuildToList()

    End Sub

    Private Sub txtDateAdjustMonths_TextChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDateAdjustMonths.TextChanged
        BuildToList()

    End Sub

    Private Sub txtDateAdjustDays_TextChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDateAdjustDays.TextChanged
        BuildToList()

    End Sub


    Private Sub txtTimeAdjustHour_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTimeAdjustHour.TextChanged
        BuildToList()
    End Sub

    Private Sub txtTimeAdjustMin_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTimeAdjustMin.TextChanged
        BuildToList()
    End Sub

    ''' <summary>
    ''' Shows the wizard step stored in My.Settings.WizardState, with 0 starting at step 1. Each
    ''' step lays a help text box over one area of the form and hides the boxes of nearby steps.
    ''' Step 4 moves the second source file into the To list. Step 5 does the same, then resets
    ''' every option and types the sample adjustments 2, 5 and 3 with one-second pauses.
    ''' </summary>
    Private Sub btnShowWizard_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdShowWizard.Click

        If My.Settings.WizardState = 0 Then
            My.Settings.WizardState = 1
        End If
        Select Case My.Settings.WizardState
            Case 1
                txt1.Left = 0
                txt1.Top = cmdTarget.Top
                txt1.Width = Me.Width
                txt1.Height = Me.Height - cmdTarget.Top
                txt1.Visible = True
                txt1.BackColor = Me.FromList.BackColor
                Me.Refresh()
                btnNext.Visible = True
                btnPrev.Visible = False
                btnNext.BringToFront()
                btnPrev.BringToFront()
                btnExitWiz.BringToFront()
            Case 2
                txt1.Visible = False
                txt3.Visible = False

                txt2.Left = 0
                txt2.Width = Me.Width
                txt2.Height = Me.Height - Panel2.Top
                txt2.Top = Panel2.Top
                txt2.Visible = True
                txt2.Enabled = True
                txt2.BackColor = Me.txtTo.BackColor
                Me.Refresh()
                btnNext.Visible = True
                btnPrev.Visible = True
            Case 3
                txt2.Visible = False
                txt4.Visible = False
                txt6.Visible = False

                txt3.Left = 0
                txt3.Width = Me.Width
                txt3.Height = Me.Height - pnlAdjust.Top
                txt3.Top = pnlAdjust.Top
                txt3.Visible = True
                txt3.Enabled = True
                txt3.BackColor = Me.Label5.BackColor
                Me.Refresh()
                btnNext.Visible = True
                btnPrev.Visible = True
            Case 4
                txt3.Visible = False
                txt5.Visible = False
                FromList.SelectedIndex = 1
                cmdRight_Click(sender, e)
                txt4.Left = 0
                txt4.Height = Me.Height - pnlWork.Top
                txt4.Top = pnlWork.Top
                txt4.Width = ToListGrid.Left
                txt4.Visible = True
                txt4.Enabled = True
                txt4.BackColor = Me.txtTo.BackColor
                Me.Refresh()
                btnNext.Visible = True
                btnPrev.Visible = True
                My.Settings.Save()
            Case 5
                txt4.Visible = False
                txt6.Visible = False
                Try
                    FromList.SelectedIndex = 1
                Catch
                    'Just do nothing
                Finally
                End Try
                cmdRight_Click(sender, e)
                SleepSec(1)
                txt5.Left = 0
                txt5.Height = Me.Height - pnlWork.Top
                txt5.Top = pnlWork.Top
                txt5.Width = ToListGrid.Left
                txt5.Visible = True
                txt5.Enabled = True
                txt5.BackColor = Me.txtTo.BackColor
                Me.Refresh()
                chkDateAdjust.Checked = False
                txtDateAdjustYears.Text = ""
                txtDateAdjustMonths.Text = ""
                txtDateAdjustDays.Text = ""
                chkClock.Checked = False
                chkTimeAdjust.Checked = False
                txtTimeAdjustHour.Text = ""
                txtTimeAdjustMin.Text = ""
                txtTimeAdjustSec.Text = ""
                chkDate.Checked = False
                txtDate.Text = ""
                chkTextCatalog.Checked = False
                cmbTextCatalog_Filename.SelectedIndex = -1
                txtTextCatalog.Text = ""
                cmbChar.SelectedIndex = -1
                SleepSec(1)

                chkDateAdjust.Checked = True
                SleepSec(1)

                txtDateAdjustYears.ForeColor = Color.Red
                txtDateAdjustYears.Text = "2"
                SleepSec(1)
                txtDateAdjustYears.ForeColor = Color.Black

                txtDateAdjustMonths.ForeColor = Color.Red
                txtDateAdjustMonths.Text = "5"
                SleepSec(1)
                txtDateAdjustMonths.ForeColor = Color.Black

                txtDateAdjustDays.Text = "3"
                SleepSec(1)

                Me.Refresh()
                btnNext.Visible = True
                btnPrev.Visible = True
                SleepSec(1)
                ' Reload drops unsaved My.Settings values, WizardState among them, so the step is
                ' set to 5 again right after. The controls keep the demo values.
                My.Settings.Reload()
                My.Settings.WizardState = 5
                Me.Refresh()
            Case 6
                txt3.Visible = False
                txt5.Visible = False

                txt6.Left = 0
                txt6.Width = FromList.Width
                txt6.Height = Me.Height - pnlAdjust.Top
                txt6.Top = pnlAdjust.Top
                txt6.Visible = True
                txt6.Enabled = True
                txt6.BackColor = Me.txtTo.BackColor
                Me.Refresh()
                btnNext.Visible = False
                btnPrev.Visible = True
        End Select

        btnExitWiz.Visible = True
        Me.Refresh()
    End Sub

    ''' <summary>
    ''' Hides every help box and wizard button and resets the step, so the next wizard start begins
    ''' at step 1.
    ''' </summary>
    Private Sub btnExitWiz_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExitWiz.Click
        txt1.Visible = False
        txt2.Visible = False
        txt3.Visible = False
        txt4.Visible = False
        txt5.Visible = False
        txt6.Visible = False
        btnExitWiz.Visible = False
        btnNext.Visible = False
        btnPrev.Visible = False
        My.Settings.WizardState = 0
        Me.Refresh()
    End Sub

    ''' <summary>
    ''' Next from step 3 jumps to step 6. The state changes before btnShowWizard_Click shows that
    ''' step.
    ''' </summary>
    Private Sub btnNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNext.Click
        If My.Settings.WizardState = 3 Then
            My.Settings.WizardState = 5
        End If

        My.Settings.WizardState = My.Settings.WizardState + 1
        btnShowWizard_Click(sender, e)
        btnNext.BringToFront()
        btnPrev.BringToFront()
        btnExitWiz.BringToFront()
        Me.Refresh()

    End Sub

    ''' <summary>
    ''' Previous from step 6 goes back to step 3.
    ''' </summary>
    Private Sub btnPrev_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrev.Click
        If My.Settings.WizardState = 6 Then
            My.Settings.WizardState = 4
        End If
        My.Settings.WizardState = My.Settings.WizardState - 1
        btnShowWizard_Click(sender, e)
        btnNext.BringToFront()
        btnPrev.BringToFront()
        btnExitWiz.BringToFront()
        Me.Refresh()
    End Sub

    ''' <summary>
    ''' Index 0 is skipped, so Form1_Load's selection of the first entry doesn't call
    ''' SyncSourceSelection. Other choices go to it together with the source text box and combo.
    ''' </summary>
    Private Sub cmbSource_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbSource.SelectedIndexChanged
        If cmbSource.SelectedIndex = 0 Then Exit Sub

        SyncSourceSelection(cmbSource.SelectedItem.ToString, gstrSourceCats, SourceCatalog, cmbSource)

    End Sub

    ''' <summary>
    ''' Same rule for targets: index 0 is skipped, and other choices go to SyncTargetSelection.
    ''' </summary>
    Private Sub cmbTarget_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbTarget.SelectedIndexChanged
        If cmbTarget.SelectedIndex = 0 Then Exit Sub

        SyncTargetSelection(cmbTarget.SelectedItem.ToString, gstrTargetCats, TargetCatalog, cmbTarget)

    End Sub


    Private Sub cmdShowFull_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdShowFull.Click
        frmFullVersion.Visible = True
    End Sub
End Class
