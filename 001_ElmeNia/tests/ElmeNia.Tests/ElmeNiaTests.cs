/*
 * xUnit tests that call the library's entry points and Module1 helpers directly, with fixed
 * inputs, fixed expected outputs and no state shared between cases; they cover the answer before
 * validation, code mappings, DER length encoding and the SignedInfo XML document.
 */
using System.Xml;
using ElmeNia;
using Xunit;

public class ElmeNiaTests
{
    [Fact]
    public void GatedEntriesAnswerMinus22WhileNothingHasValidated()
    {
        // name is set beforehand so that the last assertion can show the gated calls left it
        // unchanged. The module path does not exist, so no PKCS#11 library is needed.
        string name = "Mario Rossi", serial = "";
        Assert.Equal(-22, ElmeNiaEntry.SearchCertOnCard("/nonexistent/pkcs11.so", ref name, ref serial));
        Assert.Equal(-22, ElmeNiaEntry.SearchCertAndSnOnCardBySlotId("/nonexistent/pkcs11.so", 0, 0, ref name, ref serial));
        Assert.Equal(-22, ElmeNiaEntry.SetProvider("Microsoft Base Cryptographic Provider v1.0", 1));
        Assert.Equal("Mario Rossi", name);
    }

    [Theory]
    [InlineData(0, 0)]
    [InlineData(0xA0, -221)]
    [InlineData(0xA4, -222)]
    [InlineData(0xE0, -214)]
    [InlineData(0x1234, -200)]
    public void ResultMapsCardCodes(int code, int expected)
    {
        // 0 passes through unchanged, and 0x1234 shows the answer -200 for a code other than the
        // three mapped here.
        Assert.Equal(expected, ElmeNiaEntry.Result(code));
    }

    [Theory]
    [InlineData(4U, 0x8003)]
    [InlineData(5U, 0x8004)]
    [InlineData(47U, 0x800C)]
    [InlineData(99U, 0)]
    public void GetAlgHashTypeGivesTheAlgorithmId(uint value, int expected)
    {
        Assert.Equal(expected, Module1.GetAlgHashType(value));
    }

    [Theory]
    [InlineData(5U, new byte[] { 0x05 })]
    [InlineData(200U, new byte[] { 0x81, 0xC8 })]
    [InlineData(0x12345U, new byte[] { 0x83, 0x01, 0x23, 0x45 })]
    public unsafe void EncodeLenWritesTheDerLength(uint length, byte[] expected)
    {
        uint size = 0;
        // A null output pointer only asks for the size. For example, 200 needs the long form: 0x81
        // (one length byte follows), then 0xC8, so size becomes 2. 0x12345 needs 0x83 and three
        // bytes, so size becomes 4.
        Assert.Equal(1, Module1.EncodeLen(length, null, &size));
        Assert.Equal((uint)expected.Length, size);
        byte[] encoded = new byte[size];
        fixed (byte* p = encoded)
            Assert.Equal(1, Module1.EncodeLen(length, p, &size));
        Assert.Equal(expected, encoded);
    }

    [Theory]
    [InlineData("", 1)]
    [InlineData("cHJvcHM=", 2)]
    public void BuildSignedInfoXmlDocumentAddsThePropertiesReferenceOnlyForAHash(string propertiesHash, int references)
    {
        var document = new XmlDocument();
        const string ds = "http://www.w3.org/2000/09/xmldsig#";
        Assert.Equal(0, Module1.BuildSignedInfoXmlDocument(document, ds, ds + "rsa-sha1", ds + "sha1", "ZG9j", propertiesHash));
        var ns = new XmlNamespaceManager(document.NameTable);
        ns.AddNamespace("ds", ds);
        // An empty properties hash leaves only the document Reference with URI empty; a non-empty
        // hash adds a second Reference.
        Assert.Equal(references, document.SelectNodes("/ds:SignedInfo/ds:Reference", ns).Count);
        Assert.Equal("ZG9j", document.SelectSingleNode("/ds:SignedInfo/ds:Reference[@URI='']/ds:DigestValue", ns).InnerText);
    }
}
