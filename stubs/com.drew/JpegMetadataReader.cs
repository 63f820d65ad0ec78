// Stand-in for com.drew's JPEG reader (an old port of a metadata reader that no registry serves):
// only the members NSLibrary1 calls, handing the reading to the NuGet package MetadataExtractor.
using System.IO;
using com.drew.metadata;

namespace com.drew.imaging.jpg
{
  public class JpegProcessingException : System.Exception
  {
    public JpegProcessingException(string message, System.Exception inner) : base(message, inner) { }
  }

  public static class JpegMetadataReader
  {
    /// <summary>
    /// Reads every metadata directory of a JPEG. A file that is not a JPEG throws
    /// JpegProcessingException; other read failures (a missing file) propagate as they are.
    /// </summary>
    public static Metadata ReadMetadata(FileInfo file)
    {
      using (FileStream stream = file.OpenRead())
      {
        try
        {
          return new Metadata(MetadataExtractor.Formats.Jpeg.JpegMetadataReader.ReadMetadata(stream));
        }
        catch (MetadataExtractor.Formats.Jpeg.JpegProcessingException ex)
        {
          throw new JpegProcessingException(ex.Message, ex);
        }
      }
    }
  }
}
