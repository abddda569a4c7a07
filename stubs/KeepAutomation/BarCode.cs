// Stands in for KeepAutomation.Barcode.Bean.BarCode, the KeepAutomation barcode engine that BarCodeControl drives
// (no registry serves it). The encoding is handed on to ZXing.Net 0.16.11; a symbology that ZXing.Net has no writer
// for raises NotSupportedException. The trial notice that BarcodeSupport.TrialNotice sets is drawn as it sets it.
// Compiled into BarcodeSupport.dll: it uses the library's enums and TrialNotice, as the library uses it.
using System;
using System.Drawing;
using System.Drawing.Imaging;
using System.IO;
using System.Threading;
using ZXing;
using ZXing.Common;
using ZXing.OneD;
using ZXing.PDF417;
using ZXing.PDF417.Internal;
using ZXing.QrCode;
using ZXing.QrCode.Internal;

namespace KeepAutomation.Barcode.Bean
{
    public class BarCode
    {
        private static int made;
        private readonly aa.am notice = new BarcodeSupport.TrialNotice();
        private readonly bool showNotice;

        public BarCode()
        {
            int number = Interlocked.Increment(ref made) - 1;
            showNotice = notice.trial && (notice.frequency <= 1 || number % notice.frequency == 0);
        }

        public Symbology Symbology { get; set; } = Symbology.Code128Auto;
        public string CodeToEncode { get; set; } = "";
        /// <summary>
        /// ChecksumEnabled and DisplayChecksum are stored but never read in this stub, so no check
        /// digit is added or shown because of them; the KeepAutomation engine applies both when it
        /// draws.
        /// </summary>
        public bool ChecksumEnabled { get; set; }
        public BarcodeUnit BarcodeUnit { get; set; } = BarcodeUnit.Pixel;
        /// <summary>Module (narrow bar) width, in BarcodeUnit.</summary>
        public float X { get; set; } = 1;
        /// <summary>Bar height of a linear barcode, in BarcodeUnit.</summary>
        public float Y { get; set; } = 60;
        public float LeftMargin { get; set; } = 10;
        public float RightMargin { get; set; } = 10;
        public float TopMargin { get; set; } = 10;
        public float BottomMargin { get; set; } = 10;
        public int DPI { get; set; } = 96;
        public Orientation Orientation { get; set; }
        /// <summary>Image width; above 0 the module width is fitted to it.</summary>
        public float BarCodeWidth { get; set; }
        /// <summary>Image height; above 0 a linear barcode's bars are fitted to it.</summary>
        public float BarCodeHeight { get; set; }
        public bool DisplayText { get; set; } = true;
        public bool DisplayChecksum { get; set; }
        public Font TextFont { get; set; } = new Font("Arial", 9f);
        public float TextMargin { get; set; } = 4;
        public ImageFormat ImageFormat { get; set; } = ImageFormat.Png;
        /// <summary>
        /// From here to GroupId, this stub reads only CodabarStartChar, CodabarStopChar, QRCodeECL,
        /// QRCodeVersion and PDF417ECL. The rest are stored and ignored, so supplements, bar
        /// ratios, bearer bars, Data Matrix and PDF417 modes and sizes, ECI and group settings
        /// change nothing in the image, whereas the KeepAutomation engine draws with them.
        /// </summary>
        public string SupplementCode { get; set; }
        public float SupplementHeight { get; set; }
        public float SupplementSpace { get; set; }
        public float I { get; set; }
        public float WideNarrowRatio { get; set; }
        public bool DisplayStartStop { get; set; }
        public float BearerBarTop { get; set; }
        public float BearerBarLeft { get; set; }
        public CodabarStartStopChar CodabarStartChar { get; set; }
        public CodabarStartStopChar CodabarStopChar { get; set; }
        public float ShortTallRatio { get; set; }
        public bool TildeEnabled { get; set; }
        public FNC1 FNC1 { get; set; }
        public int ApplicationIndicator { get; set; }
        public DataMatrixDataMode DataMatrixDataMode { get; set; }
        public DataMatrixFormatMode DataMatrixFormatMode { get; set; }
        public QRCodeDataMode QRCodeDataMode { get; set; }
        public QRCodeECL QRCodeECL { get; set; } = QRCodeECL.M;
        /// <summary>0 (no version) lets ZXing.Net choose.</summary>
        public QRCodeVersion QRCodeVersion { get; set; }
        public int QRCodeECI { get; set; }
        public float PDF417XtoYRatio { get; set; }
        public PDF417DataMode PDF417DataMode { get; set; }
        public PDF417ECL PDF417ECL { get; set; } = PDF417ECL.ECL_2;
        public int PDF417RowCount { get; set; }
        public int PDF417ColumnCount { get; set; }
        public bool PDF417Truncated { get; set; }
        public bool GroupEnabled { get; set; }
        public int GroupItemCount { get; set; }
        public int GroupItemId { get; set; }
        public int GroupId { get; set; }

        public void generateBarcodeToGraphics(Graphics graphics)
        {
            if (string.IsNullOrEmpty(CodeToEncode)) return;
            BitMatrix matrix = encode();
            SizeF size = measure(matrix, graphics.DpiY);
            var state = graphics.Save();
            rotate(graphics, size);
            draw(graphics, matrix, size);
            graphics.Restore(state);
        }

        public void generateBarcodeToStream(Stream stream)
        {
            using (Bitmap image = toImage())
                image.Save(stream, ImageFormat);
        }

        public void generateBarcodeToImageFile(string filename)
        {
            using (Bitmap image = toImage())
                image.Save(filename, ImageFormat);
        }

        private Bitmap toImage()
        {
            BitMatrix matrix = encode();
            SizeF size = measure(matrix, DPI);
            bool turned = Orientation == Orientation.Degree90 || Orientation == Orientation.Degree270;
            var image = new Bitmap((int)Math.Ceiling(turned ? size.Height : size.Width), (int)Math.Ceiling(turned ? size.Width : size.Height));
            image.SetResolution(DPI, DPI);
            using (Graphics graphics = Graphics.FromImage(image))
            {
                rotate(graphics, size);
                draw(graphics, matrix, size);
            }
            return image;
        }

        private BitMatrix encode()
        {
            BarcodeFormat format;
            var options = new EncodingOptions();
            string code = CodeToEncode;
            switch (Symbology)
            {
                case Symbology.Codabar: format = BarcodeFormat.CODABAR; code = CodabarStartChar + code + CodabarStopChar; break;
                case Symbology.Code39: case Symbology.Code39ex: format = BarcodeFormat.CODE_39; break;
                case Symbology.Code93: format = BarcodeFormat.CODE_93; break;
                case Symbology.Code128Auto: format = BarcodeFormat.CODE_128; break;
                case Symbology.Code128A: format = BarcodeFormat.CODE_128; options = new Code128EncodingOptions { ForceCodeset = Code128EncodingOptions.Codesets.A }; break;
                case Symbology.Code128B: format = BarcodeFormat.CODE_128; options = new Code128EncodingOptions { ForceCodeset = Code128EncodingOptions.Codesets.B }; break;
                case Symbology.Code128C: format = BarcodeFormat.CODE_128; options = new Code128EncodingOptions { ForceCodeset = Code128EncodingOptions.Codesets.C }; break;
                case Symbology.EAN128: format = BarcodeFormat.CODE_128; options.GS1Format = true; break;
                case Symbology.EAN8: format = BarcodeFormat.EAN_8; break;
                case Symbology.EAN13: format = BarcodeFormat.EAN_13; break;
                case Symbology.UPCA: format = BarcodeFormat.UPC_A; break;
                case Symbology.UPCE: format = BarcodeFormat.UPC_E; break;
                case Symbology.Interleaved2of5: case Symbology.ITF14: format = BarcodeFormat.ITF; break;
                case Symbology.MSI: format = BarcodeFormat.MSI; break;
                case Symbology.DataMatrix: format = BarcodeFormat.DATA_MATRIX; break;
                case Symbology.PDF417:
                    format = BarcodeFormat.PDF_417;
                    options = new PDF417EncodingOptions { ErrorCorrection = (PDF417ErrorCorrectionLevel)PDF417ECL, CharacterSet = "UTF-8" };
                    break;
                case Symbology.QRCode:
                    format = BarcodeFormat.QR_CODE;
                    var ecl = new[] { ErrorCorrectionLevel.L, ErrorCorrectionLevel.M, ErrorCorrectionLevel.Q, ErrorCorrectionLevel.H };
                    options = new QrCodeEncodingOptions { ErrorCorrection = ecl[(int)QRCodeECL], CharacterSet = "UTF-8" };
                    if (QRCodeVersion > 0) ((QrCodeEncodingOptions)options).QrVersion = (int)QRCodeVersion;
                    break;
                default:
                    throw new NotSupportedException("The barcode engine stand-in cannot draw " + Symbology
                        + ": ZXing.Net, which it hands the encoding to, has no writer for it.");
            }
            options.Margin = 0;
            return new MultiFormatWriter().encode(code, format, 0, 0, options.Hints);
        }

        private bool linear { get { return Symbology < Symbology.DataMatrix; } }

        private float px(float value)
        {
            if (BarcodeUnit == BarcodeUnit.Cm) return value * DPI / 2.54f;
            if (BarcodeUnit == BarcodeUnit.Inch) return value * DPI;
            return value;
        }

        // Laid out top to bottom: top margin, notice (position 0), symbol, text, notice (other positions), bottom margin.
        private int module;
        private float barHeight, textHeight, noticeHeight;

        private SizeF measure(BitMatrix matrix, float dpi)
        {
            float l = px(LeftMargin), r = px(RightMargin), t = px(TopMargin), b = px(BottomMargin);
            module = Math.Max(1, (int)Math.Round(px(X)));
            if (BarCodeWidth > 0) module = Math.Max(1, (int)((px(BarCodeWidth) - l - r) / matrix.Width));
            textHeight = linear && DisplayText ? px(TextMargin) + TextFont.GetHeight(dpi) : 0;
            using (Font font = noticeFont())
                noticeHeight = showNotice ? font.GetHeight(dpi) : 0;
            barHeight = linear ? px(Y) : matrix.Height * module;
            if (linear && BarCodeHeight > 0) barHeight = Math.Max(1, px(BarCodeHeight) - t - b - textHeight - noticeHeight);
            return new SizeF(Math.Max(px(BarCodeWidth), l + matrix.Width * module + r),
                Math.Max(px(BarCodeHeight), t + noticeHeight + barHeight + textHeight + b));
        }

        private Font noticeFont()
        {
            return new Font(notice.fontName, notice.fontSize > 0 ? notice.fontSize : 10f, notice.fontStyle);
        }

        private void rotate(Graphics graphics, SizeF size)
        {
            switch (Orientation)
            {
                case Orientation.Degree90: graphics.TranslateTransform(size.Height, 0); graphics.RotateTransform(90); break;
                case Orientation.Degree180: graphics.TranslateTransform(size.Width, size.Height); graphics.RotateTransform(180); break;
                case Orientation.Degree270: graphics.TranslateTransform(0, size.Width); graphics.RotateTransform(270); break;
            }
        }

        private void draw(Graphics graphics, BitMatrix matrix, SizeF size)
        {
            float left = px(LeftMargin), top = px(TopMargin) + (notice.position == 0 ? noticeHeight : 0);
            float width = matrix.Width * module;
            graphics.FillRectangle(Brushes.White, 0, 0, size.Width, size.Height);
            for (int row = 0; row < (linear ? 1 : matrix.Height); row++)
                for (int column = 0; column < matrix.Width; column++)
                    if (matrix[column, row])
                        graphics.FillRectangle(Brushes.Black, left + column * module, top + row * module, module, linear ? barHeight : module);
            var centre = new StringFormat { Alignment = StringAlignment.Center };
            if (textHeight > 0)
                graphics.DrawString(CodeToEncode, TextFont, Brushes.Black, new RectangleF(left, top + barHeight + px(TextMargin), width, textHeight - px(TextMargin)), centre);
            if (noticeHeight > 0)
                using (Font font = noticeFont())
                using (Brush brush = new SolidBrush(notice.color))
                    graphics.DrawString(notice.content, font, brush, new RectangleF(0, notice.position == 0 ? px(TopMargin) : top + barHeight + textHeight, size.Width, noticeHeight), centre);
        }
    }
}
