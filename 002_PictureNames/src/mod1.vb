''' <summary>
''' Holds shared form state in public fields, plus helpers that keep an eleven-slot catalog list
''' with the current selection in front and mirror it into a combo box and text box, and folder
''' utilities. SyncSourceSelection and SyncTargetSelection both call SortStringCollection, which
''' replaces the array passed by reference, then reload the combo from the non-empty entries.
''' blnCreateFolder calls blnPathExists so that parent folders already present are skipped.
''' </summary>
Module mod1
	Public gstrCat As String
	Public glstCtrl As System.Windows.Forms.ListBox
	Public glstCtrlDataGrid As System.Windows.Forms.DataGridView
	Public glngIxListBox As Long
	Public mblnWizAdjusting As Boolean = False
	Public gstrFromCat As String
	Public gstrToCat As String
	Public gstrDetailSource As String
	Public gblnFileNameWithDate As Boolean
	Public gblnFullVersion As Boolean
	Public gblnTestFullVersion As Boolean
    ''' <summary>
    ''' Declared with upper bound 10, so each array has eleven slots, indexes 0 through 10, matching
    ''' the lists SortStringCollection builds.
    ''' </summary>
    Public gstrSourceCats(10) As String
    Public gstrTargetCats(10) As String

    Sub SleepSec(ByVal intSec As Integer)
        System.Threading.Thread.Sleep(intSec * 1000)
    End Sub
    Sub SleepmSec(ByVal intmSec As Integer)
        System.Threading.Thread.Sleep(intmSec)
    End Sub

    ''' <summary>
    ''' Slot 0 stays blank and slot 1 receives strIn. Each non-empty entry advances the count, so a
    ''' matching duplicate keeps its blank slot, and only the first nine non-empty entries can be
    ''' kept. Example: {"", "A", "B"} with strIn "B" gives {"", "B", "A", "", ...}.
    ''' </summary>
    Sub SortStringCollection(ByRef strCin As String(), ByVal strIn As String)

        Dim cnt As Integer = 0
        Dim strInputList(10) As String
        Dim strSel As String = strIn
        Dim strCheck As String

        cnt = 0
        strInputList = {"", "", "", "", "", "", "", "", "", "", ""}
        strInputList(1) = strSel
        cnt = cnt + 1

        For Each strCheck In strCin
            If Not strCheck = Nothing Then
                cnt = cnt + 1
                If cnt <= 10 And Not strCheck = strSel Then
                    strInputList(cnt) = strCheck
                End If
            End If
        Next

        ' The caller's array is replaced by a new eleven-element one, whatever size it had before.
        strCin = {"", "", "", "", "", "", "", "", "", "", ""}
        cnt = 0
        For Each strCheck In strInputList
            If cnt <= 10 Then
                strCin(cnt) = strCheck
            End If
            cnt = cnt + 1
        Next

    End Sub
    Sub SyncSourceSelection(ByVal strSel As String, ByRef strCats As String(), ByVal SourceCatalog As TextBox, ByVal cmbSelect As ComboBox)
        Dim strItem As String
        SortStringCollection(strCats, strSel)
        cmbSelect.Items.Clear()
        For Each strItem In strCats
            If Not strItem = Nothing And Not strItem = "" Then
                cmbSelect.Items.Add(strItem)
            End If
        Next
        ' Slot 0 is blank and is skipped, so the first item added is strSel, and index 0 selects
        ' it.
        cmbSelect.SelectedIndex = 0
        SourceCatalog.Text = strSel
    End Sub

    Sub SyncTargetSelection(ByVal strSel As String, ByRef strCats As String(), TargetCatalog As TextBox, ByVal cmbSelect As ComboBox)
        Dim strItem As String
        SortStringCollection(strCats, strSel)
        cmbSelect.Items.Clear()
        For Each strItem In strCats
            If Not strItem = Nothing And Not strItem = "" Then
                cmbSelect.Items.Add(strItem)
            End If
        Next
        cmbSelect.SelectedIndex = 0
        TargetCatalog.Text = strSel
    End Sub

 	Function blnCreateFolder(ByVal pstrPath As String) As Boolean
		'returns true or false depending on whether the folder was created successfully. Will create parent path as necessary. Does not handle network addresses (mapped drives OK)
		On Error GoTo L0
		
		Dim Counter As Integer
		
		' The search starts after the first backslash, so the drive root ("C:\") is never passed
		' to MkDir. Each missing parent through a backslash is created in turn; a trailing
		' backslash is left to the last MkDir.
		Counter = InStr(1, pstrPath, "\")
		Do While Counter > 0
			Counter = InStr(Counter + 1, pstrPath, "\")
			If Counter > 0 And Counter < Len(pstrPath) Then
				If Not blnPathExists(Mid(pstrPath, 1, Counter)) Then
					MkDir(Mid(pstrPath, 1, Counter))
				End If
			End If
		Loop 
		
		' This creates the full path. Any error here or in the loop jumps to L0, and the function
		' returns False.
		MkDir((pstrPath))
		blnCreateFolder = True
		
		Exit Function
L0: 
		blnCreateFolder = False
		
	End Function


	Function blnPathExists(ByVal pstrPath As String) As Boolean
		'Returns a logical indicating whether a path
		'exists. Does not handle public folder
		
		Dim ex As Exception
		
		blnPathExists = True
		
		' A trailing backslash is removed, so "C:\" becomes "C:" and is taken as an existing drive
		' by the length check.
		If Mid(pstrPath, pstrPath.Length, 1) = "\" Then
			pstrPath = Mid(pstrPath, 1, Len(pstrPath) - 1)
		End If
		
		If pstrPath.Length = 2 Then 'drive alone
			Exit Function
		End If
		
		Try
			Dim file As System.IO.FileInfo
			file = My.Computer.FileSystem.GetFileInfo(pstrPath)
			' For a missing path the reported creation year falls before 1900, so the result is
			' False rather than an exception.
			blnPathExists = Year(file.CreationTime) > 1900
		Catch ex
			blnPathExists = False
		Finally
		End Try
		
	End Function

    Function strPathToData() As String
        Dim strPath As String
        Dim strCurrentpath As String
        strPath = My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData
        ' Keeps the text up to and including the last backslash, which is the parent folder with
        ' its trailing separator.
        strCurrentpath = Mid(strPath, 1, InStrRev(strPath, "\"))
        strPathToData = strCurrentpath

    End Function

End Module
