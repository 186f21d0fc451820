/*
 * Reads XML with a PKDATA array of PK elements, each carrying PKID and PKDesc attributes, into
 * objects. The TextReader constructor deserializes at once, while the parameterless one leaves
 * PKData null.
 */
using System.Xml.Serialization;
using System.IO;

namespace JallaTor {
  public class PK {
      [XmlAttribute("PKID")]
      public string PKID = "";
      [XmlAttribute("PKDesc")]
      public string PKDesc = "";
    }
    public class PKPACKET {
      [XmlArray("PKDATA")]
      [XmlArrayItem("PK", typeof(PK))]
      public PK[] PKs;
    }

  public class PKsDesc {
      public PKPACKET PKData = null;
      public PKsDesc() {
      }

      public PKsDesc(TextReader t) {
          XmlSerializer xml = new XmlSerializer(typeof(PKPACKET));
          PKData = (PKPACKET)xml.Deserialize(t);
        }
    }
}
