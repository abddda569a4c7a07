/*
 * Checks BarCodeControl output. ReadBack saves the control's image to a memory stream and decodes
 * it with ZXing.Net, so the first two tests pass only when a QR code and a Code 128 symbol read
 * back as the exact input text. The third draws onto a caller's Graphics and checks that a later
 * fill still lands on the top-left pixel.
 */
using System.Drawing;
using System.IO;
using KeepAutomation.Barcode;
using KeepAutomation.Barcode.Windows;
using Xunit;
using ZXing;

namespace BarcodeSupport.Tests
{
    public class BarCodeControlTests
    {
        private static string ReadBack(BarCodeControl control)
        {
            using (var stream = new MemoryStream())
            {
                control.SaveAsImage(stream);
                // SaveAsImage leaves the stream at its end, and without rewinding the Bitmap would
                // find no image to read there.
                stream.Position = 0;
                using (var image = new Bitmap(stream))
                    return new BarcodeReader { Options = { TryHarder = true } }.Decode(image)?.Text;
            }
        }

        [Fact]
        public void QrCodeImageReadsBackToTheInput()
        {
            var control = new BarCodeControl { Symbology = Symbology.QRCode, CodeToEncode = "INV-2024-0042 total 15.750", X = 4 };
            Assert.Equal("INV-2024-0042 total 15.750", ReadBack(control));
        }

        [Fact]
        public void Code128ImageReadsBackToTheInput()
        {
            var control = new BarCodeControl { Symbology = Symbology.Code128Auto, CodeToEncode = "ITEM-000123", X = 2 };
            Assert.Equal("ITEM-000123", ReadBack(control));
        }

        [Fact]
        public void DrawingToACallersGraphicsLeavesItUsable()
        {
            var control = new BarCodeControl { Symbology = Symbology.Code128Auto, CodeToEncode = "ITEM-000123", X = 2 };
            using (var image = new Bitmap(400, 200))
            using (var graphics = Graphics.FromImage(image))
            {
                control.generateBarcode(graphics);
                graphics.FillRectangle(Brushes.Red, 0, 0, 1, 1);
                Assert.Equal(Color.Red.ToArgb(), image.GetPixel(0, 0).ToArgb());
            }
        }
    }
}
