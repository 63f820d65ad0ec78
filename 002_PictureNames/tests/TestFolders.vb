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

    ''' <summary>Saves the two folders as the last ones used, then shows a new Form1.</summary>
    Function StartForm1(ByVal strSource As String, ByVal strTarget As String) As PictureNames.Form1
        Dim objSettings As PictureNames.My.MySettings = PictureNames.My.MySettings.Default
        objSettings.strSourceCats = New Specialized.StringCollection From {strSource}
        objSettings.strTargetCats = New Specialized.StringCollection From {strTarget}
        objSettings.Save()
        Dim frm As New PictureNames.Form1
        frm.Show()
        Return frm
    End Function
End Module

''' <summary>Keeps the settings of every test run apart, before any test touches them.</summary>
Public MustInherit Class FormTests
    Shared Sub New()
        Environment.SetEnvironmentVariable("XDG_DATA_HOME", NewFolder())
    End Sub
End Class
