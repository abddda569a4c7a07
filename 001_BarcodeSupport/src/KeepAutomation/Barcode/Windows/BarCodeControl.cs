using System;
using System.Drawing;
using System.Windows.Forms;
using KeepAutomation.Barcode.Bean;
using System.Drawing.Printing ;
using KeepAutomation.Barcode;
using System.Drawing.Imaging;
using System.IO;

namespace KeepAutomation.Barcode.Windows
{
    /// <summary>
    /// The toolbox icon is the logo.bmp resource, looked up in this type's assembly under its
    /// namespace.
    /// </summary>
    [ToolboxBitmap(typeof(BarCodeControl),"logo.bmp")] 
	public class BarCodeControl : System.Windows.Forms.UserControl
	{
		#region Constructor

		/// <summary>
		///  A .Net Barcode Control, this control should be put on a window form.
		///  it accepts several parameters , please reference the demo program for details.
		/// </summary>
		public BarCodeControl() 
		{
			// Every setting lives in this one BarCode instance. The control keeps no copies, so
			// each property below reads and writes it directly.
			barcode = new BarCode();
		}

		#endregion

		#region Override methods

		protected override void Dispose( bool disposing )
		{
			base.Dispose( disposing );
		}

		/// <summary>
		/// Refresh the barcode control
		/// </summary>
		public override void Refresh()
		{
			base.Refresh();
		}

		/// <summary>
		/// Over load the OnPaint method
		/// </summary>
		/// <param name="e"></param>
		protected override void OnPaint(PaintEventArgs e)
		{
			//Apply paint
			generateBarcode(e.Graphics);
		}

		#endregion

		#region public methods
		/// <summary>
		/// Generates barcode to a graphics object
		/// </summary>
		/// <param name="graphics">the graphics object that the barcode will generate to.</param>
		public void generateBarcode(Graphics graphics)
		{
			//Set pageunid
			graphics.PageUnit = GraphicsUnit.Pixel;
			// With the pixel page unit set above, a scale of 1 makes drawing coordinates device
			// pixels, whatever units the incoming Graphics used before.
			graphics.PageScale = 1;
			barcode.generateBarcodeToGraphics(graphics);			
		}

		/// <summary>
		/// Save to image and save it to a stream
		/// </summary>
		/// <param name="fileStream"></param>
		public void SaveAsImage(Stream fileStream)
		{
			// Only the stream is passed in; everything else about the image comes from the
			// settings held in barcode.
			barcode.generateBarcodeToStream(fileStream);			
		}

		/// <summary>
		/// Save to image and save it to an image file
		/// </summary>
		/// <param name="filename"></param>
		public void SaveAsImage(string filename)
		{
			// The path is passed on as given; as with the stream overload, the image comes from
			// the settings held in barcode.
			barcode.generateBarcodeToImageFile(filename);			
		}

		#endregion

		#region Properties

		/// <summary>
		/// Gets or sets the barcode Symbology
		/// </summary>
		public KeepAutomation.Barcode.Symbology Symbology
		{
			// Setters only forward to barcode and never call Invalidate, so a change shows on
			// screen at the next paint.
			set
			{
				barcode.Symbology = value;
			}
			get
			{
				return barcode.Symbology;
			}
		}

		/// <summary>
		/// Gets or sets the code needs to be encoded
		/// </summary>
		public String CodeToEncode
		{
			set
			{
				barcode.CodeToEncode = value;
			}
			get
			{
				return barcode.CodeToEncode; 
			}
		}

		/// <summary>
		/// Gets or sets whether to enable checksum
		/// </summary>
		public bool ChecksumEnabled
		{
			set
			{
				barcode.ChecksumEnabled = value;
			}
			get
			{
				return barcode.ChecksumEnabled;
			}		
		}

		/// <summary>
		/// Gets or sets the barcode unit
		/// </summary>
		public KeepAutomation.Barcode.BarcodeUnit BarcodeUnit
		{
			set
			{
				barcode.BarcodeUnit = value;
			}
			get
			{
				return barcode.BarcodeUnit;
			}		
		}

		/// <summary>
		/// Gets or sets the barcode X coordinate
		/// </summary>
		public float X
		{
			set
			{
				barcode.X = value;
			}
			get
			{
				return barcode.X; 
			}		
		}

		/// <summary>
		/// Gets or sets the barcode Y coordinate
		/// </summary>
		public float Y
		{
			set
			{
				barcode.Y = value;
			}
			get
			{
				return barcode.Y;
			}		
		}

		public float LeftMargin
		{
			set
			{
				barcode.LeftMargin = value;
			}
			get
			{
				return barcode.LeftMargin;
			}		
		}

		public float RightMargin
		{
			set
			{
				barcode.RightMargin = value;
			}
			get
			{
				return barcode.RightMargin;
			}		
		}

		public float TopMargin
		{
			set
			{
				barcode.TopMargin = value;
			}
			get
			{
				return barcode.TopMargin;
			}		
		}

		public float BottomMargin
		{
			set
			{
				barcode.BottomMargin = value;
			}
			get
			{
				return barcode.BottomMargin;
			}		
		}

		public int DPI
		{
			set
			{
				barcode.DPI = value;
			}
			get
			{
				return barcode.DPI;
			}		
		}

		public Orientation Orientation
		{
			set
			{
				barcode.Orientation = value;
			}
			get
			{
				return barcode.Orientation;
			}		
		}

		public float BarCodeWidth
		{
			set
			{
				barcode.BarCodeWidth = value;
			}
			get
			{
				return barcode.BarCodeWidth;
			}		
		}
		
		public float BarCodeHeight
		{
			set
			{
				barcode.BarCodeHeight = value;
			}
			get
			{
				return barcode.BarCodeHeight;
			}		
		}

		public bool DisplayText
		{
			set
			{
				barcode.DisplayText = value;
			}
			get
			{
				return barcode.DisplayText;
			}		
		}

		public bool DisplayChecksum
		{
			set
			{
				barcode.DisplayChecksum  = value;
			}
			get
			{
				return barcode.DisplayChecksum ;
			}		
		}

		public Font TextFont
		{
			set
			{
				barcode.TextFont = value;
			}
			get
			{
				return barcode.TextFont;
			}		
		}

		public float TextMargin
		{
			set
			{
				barcode.TextMargin = value;
			}
			get
			{
				return barcode.TextMargin;
			}				
		}

		public System.Drawing.Imaging.ImageFormat ImageFormat
		{
			set
			{
				barcode.ImageFormat = value;
			}
			get
			{
				return barcode.ImageFormat;
			}				
		}

		public String SupplementCode
		{
			set
			{
				barcode.SupplementCode = value;
			}
			get
			{
				return barcode.SupplementCode ;
			}				
		}

		public float SupplementHeight
		{
			set
			{
				barcode.SupplementHeight = value;
			}
			get
			{
				return barcode.SupplementHeight ;
			}				
		}

		public float SupplementSpace
		{
			set
			{
				barcode.SupplementSpace = value;
			}
			get
			{
				return barcode.SupplementSpace;
			}				
		}

		public float InterleavedRatio
		{
			set
			{
				barcode.I = value;
			}
			get
			{
				return barcode.I;
			}				
		}

		public float WideNarrowRatio
		{
			set
			{
				barcode.WideNarrowRatio = value;
			}
			get
			{
				return barcode.WideNarrowRatio;
			}				
		}

		public bool DisplayStartStop
		{
			set
			{
				barcode.DisplayStartStop = value;
			}
			get
			{
				return barcode.DisplayStartStop;
			}				
		}

		public float BearerBarTop
		{
			set
			{
				barcode.BearerBarTop = value;
			}
			get
			{
				return barcode.BearerBarTop;
			}				
		}

		public float BearerBarLeft
		{
			set	
			{
				barcode.BearerBarLeft = value;
			}
			get
			{
				return barcode.BearerBarLeft;
			}				
		}

		public CodabarStartStopChar CodabarStartChar
		{
			set
			{
				barcode.CodabarStartChar = value;
			}
			get
			{
				return barcode.CodabarStartChar;
			}				
		}

		public CodabarStartStopChar CodabarStopChar
		{
			set
			{
				barcode.CodabarStopChar = value;
			}
			get
			{
				return barcode.CodabarStopChar ;
			}				
		}

		public float ShortTallRatio
		{
			set
			{
				barcode.ShortTallRatio = value;
			}
			get
			{
				return barcode.ShortTallRatio;
			}				
		}

		public bool TildeEnabled
		{
			set
			{
				barcode.TildeEnabled = value;
			}
			get
			{
				return barcode.TildeEnabled ;
			}				
		}

		public FNC1 FNC1
		{
			set
			{
				barcode.FNC1 = value;
			}
			get
			{
				return barcode.FNC1 ;
			}				
		}

		public int ApplicationIndicator
		{
			set
			{
				barcode.ApplicationIndicator = value;
			}
			get
			{
				return barcode.ApplicationIndicator ;
			}				
		}

		public DataMatrixDataMode DataMatrixDataMode
		{
			set
			{
				barcode.DataMatrixDataMode = value;
			}
			get
			{
				return barcode.DataMatrixDataMode ;
			}				
		}

		public DataMatrixFormatMode DataMatrixFormatMode
		{
			set
			{
				barcode.DataMatrixFormatMode = value;
			}
			get
			{
				return barcode.DataMatrixFormatMode ;
			}				
		}

		public QRCodeDataMode QRCodeDataMode
		{
			set
			{
				barcode.QRCodeDataMode = value;
			}
			get
			{
				return barcode.QRCodeDataMode  ;
			}				
		}

		public QRCodeECL QRCodeECL
		{
			set
			{
				barcode.QRCodeECL = value;
			}
			get
			{
				return barcode.QRCodeECL ;
			}				
		}


		public QRCodeVersion QRCodeVersion
		{
			set
			{
				barcode.QRCodeVersion = value;
			}
			get
			{
				return barcode.QRCodeVersion  ;
			}				
		}

		public int QRCodeECI
		{
			set
			{
				barcode.QRCodeECI = value;
			}
			get
			{
				return barcode.QRCodeECI  ;
			}				
		}
		public float PDF417XtoYRatio
		{
			set
			{
				barcode.PDF417XtoYRatio = value;
			}
			get
			{
				return barcode.PDF417XtoYRatio   ;
			}				
		}

		public PDF417DataMode PDF417DataMode 
		{
			set
			{
				barcode.PDF417DataMode  = value;
			}
			get
			{
				return barcode.PDF417DataMode  ;
			}				
		}
		
		public PDF417ECL PDF417ECL 
		{
			set
			{
				barcode.PDF417ECL  = value;
			}
			get
			{
				return barcode.PDF417ECL   ;
			}				
		}

		public int PDF417RowCount
		{
			set
			{
				barcode.PDF417RowCount = value;
			}
			get
			{
				return barcode.PDF417RowCount  ;
			}				
		}

		public int PDF417ColumnCount
		{
			set
			{
				barcode.PDF417ColumnCount = value;
			}
			get
			{
				return barcode.PDF417ColumnCount   ;
			}				
		}

		public bool PDF417Truncated
		{
			set
			{
				barcode.PDF417Truncated = value;
			}
			get
			{
				return barcode.PDF417Truncated  ;
			}				
		}

        public bool GroupEnabled
        {
            set 
            {
                barcode.GroupEnabled = value;
            }
            get
            {
              return barcode.GroupEnabled  ;
            }
        }

        public int GroupItemCount
        {
            set
            {
                barcode.GroupItemCount = value;
            }
            get
            {
                return barcode.GroupItemCount  ;
            }
        }

        public int GroupItemId
        {
            set
            {
                barcode.GroupItemId = value;
            }
            get
            {
                return barcode.GroupItemId  ;
            }
        }

        public int GroupId
        {
            set 
            {
                barcode.GroupId = value;
            }
            get
            {
                return barcode.GroupId  ;
            }
        }

		#endregion
		#region Instance private attributes

		/// <summary>
		/// It is assigned only in the constructor and never replaced, so it is not null while the
		/// control exists.
		/// </summary>
		private BarCode barcode;

		#endregion

	}
}
