''' <summary>
''' Lists the metadata lines of one file, filled by Form1.ShowDetails.
''' </summary>
Public Class frmDetails

End Class
