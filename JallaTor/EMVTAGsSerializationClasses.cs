/*
 * Maps an XML document of reader-level tags and per-slot application tags onto plain classes, and
 * loads it with XmlSerializer when TAGData is built from a TextReader.
 */
using System.Xml.Serialization;

namespace JallaTor
{
    public class TAGconfig
    {
        [XmlArray("ReaderTags")]
        [XmlArrayItem("ReaderTag", typeof(TagCfg))]
        public TagCfg[] ReaderTag;


        [XmlArray("Slots")]
        [XmlArrayItem("SlotApplTag", typeof(SlotApplTagCfg))]
        public SlotApplTagCfg[] SlotApplTag;
    }

    public class TagCfg
    {
        /// <summary>
        /// Tag, length and value stay as the raw strings read from XML; nothing here parses or
        /// checks them.
        /// </summary>
        public string Tag = "";
        public string TagLen = "";
        public string TagValue = "";
    }

    public class SlotApplTagCfg
    {
        public int SlotNum;
        [XmlArray("ApplTags")]
        [XmlArrayItem("ApplTag", typeof(TagCfg))]
        public TagCfg[] ApplTag;
    }

    public class TAGData
    {
        public TAGconfig tags = null;

        public TAGData()
        {

        }

        public TAGData(System.IO.TextReader t)
        {
            System.Xml.Serialization.XmlSerializer sr = new System.Xml.Serialization.XmlSerializer
                                                            (typeof(TAGconfig));
            // Deserialize throws InvalidOperationException when the XML does not fit TAGconfig;
            // the parameterless constructor leaves tags null.
            tags = (TAGconfig)sr.Deserialize(t);
        }
    }
}
