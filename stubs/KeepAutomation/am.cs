// Stands in for aa.am, the trial-notice base class of the KeepAutomation barcode engine (obfuscated name, kept as it is).
// It keeps the notice that the subclass (BarcodeSupport.TrialNotice) sets in its constructor; BarCode draws it.
using System.Drawing;

namespace aa
{
    internal abstract class am
    {
        internal bool trial;
        internal int frequency = 1;
        internal string content = "";
        internal string fontName = "Arial";
        internal float fontSize;
        internal FontStyle fontStyle = FontStyle.Regular;
        internal Color color = Color.Red;
        internal int position;

        protected void isTrial(bool value) { trial = value; }

        /// <summary>The notice is drawn on one barcode engine out of every <paramref name="value"/> made.</summary>
        protected void displayFrequency(int value) { frequency = value; }

        protected void messageContent(string value) { content = value; }

        /// <summary>A size of 0 or less takes 10 points.</summary>
        protected void messageFontStyle(string name, float size, FontStyle style)
        {
            fontName = name;
            fontSize = size;
            fontStyle = style;
        }

        protected void messageColor(Color value) { color = value; }

        /// <summary>0 draws the notice above the barcode, any other value below it.</summary>
        protected void messagePosition(int value) { position = value; }
    }
}
