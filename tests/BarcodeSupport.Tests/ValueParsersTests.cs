/*
 * Checks that each ValueParsers parse method gives back the caller's fallback when the text is not
 * an accepted value, including when the text is null.
 */
using KeepAutomation.Barcode;
using Xunit;

namespace BarcodeSupport.Tests
{
    public class ValueParsersTests
    {
        [Fact]
        public void BadTextGivesTheDefault()
        {
            Assert.Equal(Symbology.EAN13, ValueParsers.ParseSymbology("code128", Symbology.EAN13));
            // The leading space in " 1" is expected to make the text rejected rather than trimmed.
            Assert.Equal(BarcodeUnit.Inch, ValueParsers.ParseBarcodeUnit(" 1", BarcodeUnit.Inch));
            Assert.Equal(Orientation.Degree180, ValueParsers.ParseOrientation("90", Orientation.Degree180));
            Assert.Equal(QRCodeECL.H, ValueParsers.ParseQrCodeEcl("4", QRCodeECL.H));
            Assert.Equal(QRCodeVersion.V5, ValueParsers.ParseQrCodeVersion("0", QRCodeVersion.V5));
            Assert.Equal(DataMatrixFormatMode.FM_16X16, ValueParsers.ParseDataMatrixFormatMode(null, DataMatrixFormatMode.FM_16X16));
        }
    }
}
