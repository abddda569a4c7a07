using System.Drawing;
using aa;
namespace BarcodeSupport
{
    internal class TrialNotice : am
    {
        public TrialNotice()
        {
            // Every notice setting is applied once, when the instance is constructed.
            isTrial(true);
            displayFrequency(3);
            messageContent("Demo Barcode");
            messageFontStyle("Arial", 0, FontStyle.Regular);
            messageColor(Color.Red);
            messagePosition(0);
        }
    }
}
