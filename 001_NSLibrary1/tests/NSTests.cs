/*
 * Tests NS.GetAllMetaDataAllTag. Its output, split into lines, starts with the file path. A
 * non-JPEG gives the string "Error", and a missing file throws FileNotFoundException.
 */
using System;
using System.IO;
using Xunit;

namespace NSLibrary1.Tests
{
  public class NSTests
  {
    private static string Data(string name)
    {
      // Paths resolve against the test assembly's base directory, so the data folder must be
      // copied there.
      return Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "data", name);
    }

    [Fact]
    public void ListsFileNameDirectoriesAndTags()
    {
      string file = Data("photo.jpg");
      string[] lines = new NS().GetAllMetaDataAllTag(file).Split(new[] { Environment.NewLine }, StringSplitOptions.None);

      Assert.Equal(file, lines[0]);
      // Contains on an array matches whole lines, so the directory name must stand alone on its
      // line.
      Assert.Contains("Exif SubIFD", lines);
      Assert.Contains("Date/Time Original = 2000:02:16 12:00:30", lines);
    }

    [Fact]
    public void NotAJpegGivesError()
    {
      string file = Path.Combine(Path.GetTempPath(), Guid.NewGuid() + ".jpg");
      File.WriteAllText(file, "not a picture");
      try
      {
        Assert.Equal("Error", new NS().GetAllMetaDataAllTag(file));
      }
      finally
      {
        File.Delete(file);
      }
    }

    [Fact]
    public void MissingFilePropagates()
    {
      Assert.Throws<FileNotFoundException>(() => new NS().GetAllMetaDataAllTag(Data("missing.jpg")));
    }
  }
}
