/*
 * Reads JPEG metadata from a file path and renders it as text: the file name first, then each
 * directory's name followed by one "name = description" line per tag. A JpegProcessingException
 * while reading is logged to standard error, and the method returns "Error" instead of the
 * listing. A tag whose description throws MetadataException is logged and still listed, with an
 * empty description.
 */
using System;
using System.IO;
using com.drew.imaging.jpg;
using com.drew.metadata;
using System.Text;

namespace NSLibrary1
{
  public class NS
  {
    public  string GetAllMetaDataAllTag(string aFileName)
    {
      Metadata metadata = null;
      try
      {
        FileInfo jpegFile = new FileInfo(aFileName);
        metadata = JpegMetadataReader.ReadMetadata(jpegFile);
        jpegFile = null;
      }
      catch (JpegProcessingException ex)
      {
        Console.Error.WriteLine(ex.Message);
        // Only JpegProcessingException is caught here; any other exception from reading propagates
        // to the caller.
        return "Error";
      }

      StringBuilder rBuilder = new StringBuilder(1024);
      rBuilder.Append(aFileName).AppendLine();


      System.Collections.Generic.IEnumerator<AbstractDirectory> aDirectoriesIt = metadata.GetDirectoryIterator();
      AbstractDirectory aDirectory = null;
      System.Collections.Generic.IEnumerator<Tag> aTagsIt = null;
      Tag tag = null;
      string sDescription = null;
      string sName = null;
      while (aDirectoriesIt.MoveNext())
      {
        aDirectory = aDirectoriesIt.Current;
        // A directory flagged with errors is only reported; its tags are still listed below.
        if (aDirectory.HasError)
        {
          Console.Error.WriteLine("Some errors were found, " + "activate trace using /d:TRACE option with the compiler");
        }

        rBuilder.Append(aDirectory.GetName()).AppendLine();
        aTagsIt = aDirectory.GetTagIterator();
        while (aTagsIt.MoveNext())
        {
          tag = aTagsIt.Current;
          // Resetting first means a failed GetDescription leaves null, which StringBuilder appends
          // as nothing, giving "Name = ".
          sDescription = null;
          try
          {
            sDescription = tag.GetDescription();
          }
          catch (MetadataException exception)
          {
            Console.Error.WriteLine(exception.Message);
          }

          sName = tag.GetTagName();
          rBuilder.Append(sName).Append(" = ").Append(sDescription).AppendLine();
          tag = null;
          sDescription = null;
          sName = null;
        }
        aDirectory = null;
        aTagsIt = null;
      }
      aDirectoriesIt = null;
      metadata = null;
      return rBuilder.ToString();
    }

  }
}
