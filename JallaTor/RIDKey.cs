/*
 * Holds CA public key records read from XML, along with a lookup that names a key size from a hex
 * modulus length. CAPKData's TextReader constructor fills data from a PKeys array of PKey
 * elements, while the parameterless one leaves it null.
 */
using System;
using System.Xml.Serialization;
using System.IO;

namespace JallaTor {
  public class RIDKeyDesc  {
      string[] ModulusLengths = new string[] {"80", "90", "A0", "C0", "F8"};
      string[] KeyDesc = new string[] {"1024-Bit", "1152-Bit", "1280-Bit", "1536-Bit", "1984-Bit"};
    
    public string GetDesc(string modulusLength) {
        for (Int32 i = 0; i < ModulusLengths.Length; i++)
        {
            // This is a substring test, not equality, so "0" already matches "80" and returns
            // 1024-Bit, and "A" matches "A0" and returns 1280-Bit.
            if (ModulusLengths[i].IndexOf(modulusLength) >= 0)
                return KeyDesc[i];
        }
        // A length with no match gives an empty string, not null.
        return "";
    }
  }

  public class CAPKeys {
    [XmlArray("PKeys")]
    [XmlArrayItem("PKey", typeof(CAPK))]
    public CAPK[] PKey;
  }
  public class CAPK {
      public string Name = "";
      public string Description = "";
      /// <summary>
      /// The field keeps A000000003 when the XML has no RID element.
      /// </summary>
      public PKRID RID = PKRID.A000000003;
      public string RIDKeyIndex = "";
      public string HashAlgorithmIndicator;
      public string PublicKeyAlgorithmIndicator;
      public string ModulusLength;
      public string ExponentLength;
      public string Exponent;
      public string CheckSum;
      public string Modulus;
    }

  public class CAPKData {
      public CAPKeys data = null;
      public CAPKData() {
      }

      public CAPKData(TextReader t) {
          XmlSerializer xml = new XmlSerializer(typeof(CAPKeys));
          data = (CAPKeys)xml.Deserialize(t);
        }
    }
    
}
