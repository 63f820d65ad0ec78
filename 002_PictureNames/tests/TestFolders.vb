<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Folders and files made for the tests, settings kept apart under a new XDG_DATA_HOME, and a
''' Form1 started on saved folders as the program starts it.
''' </summary>
Friend Module TestFolders

    Function NewFolder(ParamArray strFiles() As String) As String
        Dim strFolder As String = Path.Combine(Path.GetTempPath(), "pn" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(strFolder)
        For Each strFile As String In strFiles
            File.WriteAllText(Path.Combine(strFolder, strFile), strFile)
        Next
        Return strFolder
    End Function

    ''' <summary>
    ''' A folder with two photos (a.jpg taken 2000-02-16 12:00:30, b.jpg taken 2000-01-30 10:20:30),
    ''' a video c.MOV last modified 2001-05-06 07:08:09, and Thumbs.db.
    ''' </summary>
    Function PhotoFolder() As String
        Dim strFolder As String = NewFolder("c.MOV", "Thumbs.db")
        File.SetLastWriteTime(Path.Combine(strFolder, "c.MOV"), New Date(2001, 5, 6, 7, 8, 9))
        For Each strFile As String In {"a.jpg", "b.jpg"}
            File.Copy(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "data", strFile), Path.Combine(strFolder, strFile))
        Next
        Return strFolder
    End Function

    ''' <summary>A target folder that already holds b.jpg's copy 2000\200001\20000130.b.jpg, reading "old".</summary>
    Function TargetWithCopyOfB() As String
        Dim strTarget As String = NewFolder()
        Directory.CreateDirectory(Path.Combine(strTarget, "2000", "200001"))
        File.WriteAllText(Path.Combine(strTarget, "2000", "200001", "20000130.b.jpg"), "old")
        Return strTarget
    End Function

    Function GridColumn(ByVal frm As PictureNames.Form1, ByVal intColumn As Integer) As String()
        Return frm.ToListGrid.Rows.Cast(Of DataGridViewRow)().Select(Function(r) CStr(r.Cells(intColumn).Value)).ToArray()
    End Function

    ''' <summary>Saves the default options and the two folders as the last ones used, then shows a new Form1.</summary>
    Function StartForm1(ByVal strSource As String, ByVal strTarget As String) As PictureNames.Form1
        Dim objSettings As PictureNames.My.MySettings = PictureNames.My.MySettings.Default
        objSettings.Reset()
        objSettings.strSourceCats = New Specialized.StringCollection From {strSource}
        objSettings.strTargetCats = New Specialized.StringCollection From {strTarget}
        objSettings.Save()
        Dim frm As New PictureNames.Form1
        frm.Show()
        Return frm
    End Function

    ''' <summary>
    ''' Runs act, answers each message box that it shows with the button strAnswer (or closes the
    ''' box) and returns the messages shown.
    ''' </summary>
    Function Messages(ByVal act As Action, Optional ByVal strAnswer As String = Nothing) As List(Of String)
        Dim lstTexts As New List(Of String)
        Dim tmr As New Timer With {.Interval = 100}
        AddHandler tmr.Tick, Sub()
                                 For Each frmBox As Form In Application.OpenForms.Cast(Of Form)().Where(Function(f) f.Modal).ToList()
                                     lstTexts.Add(CStr(frmBox.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(frmBox)))
                                     Dim btnAnswer As Button = frmBox.Controls.OfType(Of Button)().FirstOrDefault(Function(b) b.Text = strAnswer)
                                     If btnAnswer Is Nothing Then frmBox.Close() Else btnAnswer.PerformClick()
                                 Next
                             End Sub
        tmr.Start()
        act()
        tmr.Stop()
        Return lstTexts
    End Function
End Module

''' <summary>Keeps the settings of every test run apart, before any test touches them.</summary>
Public MustInherit Class FormTests
    Shared Sub New()
        Environment.SetEnvironmentVariable("XDG_DATA_HOME", NewFolder())
    End Sub
End Class
