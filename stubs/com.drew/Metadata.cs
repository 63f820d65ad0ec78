// Stand-in for com.drew's metadata classes: the directories and tags that MetadataExtractor read,
// in the order it gives them, with only the members NSLibrary1 calls.
using System.Collections.Generic;
using System.Linq;

namespace com.drew.metadata
{
  /// <summary>
  /// Wraps what MetadataExtractor read: Metadata wraps every directory into a list once, in read
  /// order, while each GetTagIterator call wraps that directory's tags afresh as it is enumerated.
  /// </summary>
  public class MetadataException : System.Exception
  {
    public MetadataException(string message) : base(message) { }
  }

  public class Metadata
  {
    private readonly List<AbstractDirectory> directories;

    internal Metadata(IEnumerable<MetadataExtractor.Directory> read)
    {
      directories = read.Select(d => new AbstractDirectory(d)).ToList();
    }

    public IEnumerator<AbstractDirectory> GetDirectoryIterator()
    {
      return directories.GetEnumerator();
    }
  }

  public class AbstractDirectory
  {
    private readonly MetadataExtractor.Directory directory;

    internal AbstractDirectory(MetadataExtractor.Directory directory)
    {
      this.directory = directory;
    }

    public bool HasError
    {
      get { return directory.HasError; }
    }

    public string GetName()
    {
      return directory.Name;
    }

    public IEnumerator<Tag> GetTagIterator()
    {
      return directory.Tags.Select(t => new Tag(t)).GetEnumerator();
    }
  }

  public class Tag
  {
    private readonly MetadataExtractor.Tag tag;

    internal Tag(MetadataExtractor.Tag tag)
    {
      this.tag = tag;
    }

    public string GetTagName()
    {
      return tag.Name;
    }

    public string GetDescription()
    {
      return tag.Description;
    }
  }
}
