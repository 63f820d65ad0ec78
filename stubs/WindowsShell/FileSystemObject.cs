// Stand-in for the Windows scripting COM object "Scripting.FileSystemObject" (there is no COM
// here): only GetFile(path).DateCreated, which PictureNames calls, answered from the file system.
using System;
using System.IO;
using System.Runtime.InteropServices;

namespace WindowsShell
{
  [ProgId("Scripting.FileSystemObject")]
  public class FileSystemObject
  {
    /// <summary>The file at path; a missing file throws FileNotFoundException.</summary>
    public ScriptingFile GetFile(string path)
    {
      FileInfo file = new FileInfo(path);
      if (!file.Exists) throw new FileNotFoundException("File not found", path);
      return new ScriptingFile(file);
    }
  }

  public class ScriptingFile
  {
    private readonly FileInfo file;

    internal ScriptingFile(FileInfo file)
    {
      this.file = file;
    }

    public DateTime DateCreated
    {
      get { return file.CreationTime; }
    }
  }
}
