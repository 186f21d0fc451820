/*
 * Feeds XML strings through StringReader into the reader configuration loaders and checks the
 * fields they fill. A document with another loader's root element must throw. RIDKeyDesc must turn
 * modulus lengths into text, and EnumerationHelper must read Description attributes.
 */
using System;
using System.ComponentModel;
using System.IO;
using Xunit;

namespace JallaTor.Tests
{
    public class ReaderConfigurationTests
    {
        /// <summary>
        /// One member carries a Description and one does not, so both paths of GetDescription are
        /// covered; a cast to 9 adds a value outside the enum.
        /// </summary>
        public enum Sample
        {
            [Description("Sale amount")]
            Sale = 1,
            Void = 2
        }

        [Fact]
        public void CAPKData_LoadsKeys()
        {
            // The second key has only Name, RIDKeyIndex and ModulusLength, showing that a key with
            // missing elements still loads.
            string xml = "<CAPKeys><PKeys>"
                + "<PKey><Name>Test 92</Name><RID>A000000003</RID><RIDKeyIndex>92</RIDKeyIndex>"
                + "<ModulusLength>B0</ModulusLength><ExponentLength>01</ExponentLength><Exponent>03</Exponent>"
                + "<CheckSum>429C9549</CheckSum><Modulus>996AF56F</Modulus></PKey>"
                + "<PKey><Name>Test 94</Name><RIDKeyIndex>94</RIDKeyIndex><ModulusLength>F8</ModulusLength></PKey>"
                + "</PKeys></CAPKeys>";
            CAPKData capk = new CAPKData(new StringReader(xml));
            Assert.Equal(2, capk.data.PKey.Length);
            CAPK key = capk.data.PKey[0];
            Assert.Equal(new[] { "Test 92", "92", "B0", "01", "03", "429C9549", "996AF56F" },
                new[] { key.Name, key.RIDKeyIndex, key.ModulusLength, key.ExponentLength, key.Exponent, key.CheckSum, key.Modulus });
            // The RID text is read into the PKRID member of the same name, not kept as a string.
            Assert.Equal(PKRID.A000000003, key.RID);
            Assert.Equal("F8", capk.data.PKey[1].ModulusLength);
        }

        [Fact]
        public void PKsDesc_ReadsAttributes()
        {
            // PK data comes from XML attributes, whereas CAPKData reads child elements.
            PKsDesc pks = new PKsDesc(new StringReader(
                "<PKPACKET><PKDATA><PK PKID=\"01\" PKDesc=\"Visa\" /><PK PKID=\"02\" PKDesc=\"MasterCard\" /></PKDATA></PKPACKET>"));
            Assert.Equal(2, pks.PKData.PKs.Length);
            Assert.Equal("02", pks.PKData.PKs[1].PKID);
            Assert.Equal("MasterCard", pks.PKData.PKs[1].PKDesc);
        }

        [Fact]
        public void TAGsDesc_ReadsAttributes()
        {
            TAGsDesc tags = new TAGsDesc(new StringReader(
                "<TagPACKET><TAGDATA><TAG TagID=\"9F02\" TagDesc=\"Amount, Authorised\" /></TAGDATA></TagPACKET>"));
            Assert.Equal("9F02", tags.TAGData.TAGs[0].TagID);
            Assert.Equal("Amount, Authorised", tags.TAGData.TAGs[0].TagDesc);
        }

        [Fact]
        public void TAGData_ReadsReaderAndSlotTags()
        {
            string xml = "<TAGconfig>"
                + "<ReaderTags><ReaderTag><Tag>9F1A</Tag><TagLen>02</TagLen><TagValue>0840</TagValue></ReaderTag></ReaderTags>"
                + "<Slots><SlotApplTag><SlotNum>2</SlotNum><ApplTags>"
                + "<ApplTag><Tag>9F09</Tag><TagLen>02</TagLen><TagValue>0002</TagValue></ApplTag>"
                + "<ApplTag><Tag>DF01</Tag></ApplTag>"
                + "</ApplTags></SlotApplTag></Slots></TAGconfig>";
            TAGData data = new TAGData(new StringReader(xml));
            Assert.Equal("0840", data.tags.ReaderTag[0].TagValue);
            SlotApplTagCfg slot = data.tags.SlotApplTag[0];
            // SlotNum is compared with the integer 2, so it is loaded as a number.
            Assert.Equal(2, slot.SlotNum);
            Assert.Equal("9F09", slot.ApplTag[0].Tag);
            // The second ApplTag has no TagValue element, and it loads as an empty string rather
            // than null.
            Assert.Equal("", slot.ApplTag[1].TagValue);
        }

        [Fact]
        public void Loader_WrongRoot_Throws()
        {
            // The document's root is PKPACKET where TAGsDesc expects TagPACKET.
            Assert.Throws<InvalidOperationException>(() => new TAGsDesc(new StringReader("<PKPACKET><PKDATA /></PKPACKET>")));
        }

        [Theory]
        [InlineData("80", "1024-Bit")]
        [InlineData("F8", "1984-Bit")]
        [InlineData("B0", "")]
        public void RIDKeyDesc_GetDesc(string length, string expected)
        {
            // The expected texts equal the length in bytes times 8 (0x80 = 128 gives 1024, 0xF8 =
            // 248 gives 1984), yet 0xB0 yields empty text rather than a size or an exception.
            Assert.Equal(expected, new RIDKeyDesc().GetDesc(length));
        }

        [Theory]
        [InlineData(Sample.Sale, "Sale amount")]
        [InlineData(Sample.Void, "Void")]
        [InlineData((Sample)9, null)]
        public void EnumerationHelper_GetDescription(Sample value, string expected)
        {
            // The result is the Description text when present, the member name when absent, and
            // null for an undefined value.
            Assert.Equal(expected, EnumerationHelper.GetDescription(value));
        }
    }
}
