// Stand-in for the Windows shell's COM object "Shell.Application" (there is no COM here):
// only the members PictureNames calls, answered from the file system.
using System.IO;
using System.Runtime.InteropServices;

namespace WindowsShell
{
  [ProgId("Shell.Application")]
  public class ShellApplication
  {
    /// <summary>The folder object of an existing folder, else null.</summary>
    public ShellFolder NameSpace(object folder)
    {
      string path = folder as string;
      return Directory.Exists(path) ? new ShellFolder(path) : null;
    }
  }

  public class ShellFolder
  {
    private static readonly string[] headings = { "Name", "Size", "Item type", "Date modified", "Date created" };
    private readonly string path;

    internal ShellFolder(string path)
    {
      this.path = path;
    }

    /// <summary>The item of an existing file in this folder, else null.</summary>
    public ShellFolderItem ParseName(string name)
    {
      FileInfo file = new FileInfo(Path.Combine(path, name));
      return file.Exists ? new ShellFolderItem(file) : null;
    }

    /// <summary>
    /// For an item, the value of detail column n (name, size, type, date modified, date created);
    /// for anything else, the column's heading. Other columns are empty.
    /// </summary>
    public string GetDetailsOf(object item, int column)
    {
      if (column < 0 || column >= headings.Length) return "";
      ShellFolderItem shellItem = item as ShellFolderItem;
      if (shellItem == null) return headings[column];
      FileInfo file = shellItem.File;
      switch (column)
      {
        case 0: return file.Name;
        case 1: return file.Length + " bytes";
        case 2: return file.Extension.TrimStart('.').ToUpperInvariant() + " File";
        case 3: return file.LastWriteTime.ToString();
        default: return file.CreationTime.ToString();
      }
    }
  }

  public class ShellFolderItem
  {
    internal ShellFolderItem(FileInfo file)
    {
      File = file;
    }

    internal FileInfo File { get; private set; }
  }
}
