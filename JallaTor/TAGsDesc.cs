/*
 * Holds tag identifiers with their descriptions, read as XML attributes of TAG items inside a
 * TAGDATA array, and loads them from a TextReader in the TAGsDesc constructor.
 */
using System.Xml.Serialization;

namespace JallaTor
{
    public class TAG
    {
        [XmlAttribute("TagID")] 
        public string TagID = "";
        [XmlAttribute("TagDesc")]
        public string TagDesc = "";
    }

    public class TagPACKET
    {
        [XmlArray("TAGDATA")]
        [XmlArrayItem("TAG", typeof(TAG))]
        public TAG[] TAGs;
    }

    public class TAGsDesc
    {
        public TagPACKET TAGData = null;

        public TAGsDesc()
        {
        }

        public TAGsDesc(System.IO.TextReader t)
        {
            System.Xml.Serialization.XmlSerializer sr = new System.Xml.Serialization.XmlSerializer
                                                            (typeof(TagPACKET));
            // The root element must be named TagPACKET; any mismatch makes Deserialize throw, so
            // no object is built.
            this.TAGData = (TagPACKET)sr.Deserialize(t);
        }

    }
}
