using System;

namespace KeepAutomation.Barcode
{
	/// <summary>
	/// The unit
	/// </summary>
	public enum BarcodeUnit {Pixel = 0 , Cm  = 1 , Inch = 2 } ;

	/// <summary>
	/// Codabar start or stop char's type
	/// </summary>
	public enum CodabarStartStopChar {A = 0 , B = 1 , C = 2 , D = 3 };

	/// <summary>
	/// Datamatrix data mode
	/// </summary>
	public enum DataMatrixDataMode { Auto = 0, ASCII = 1, C40 = 2 , Text = 3 , X12  = 4 , Edifact = 5 , Base256 = 6 }

	/// <summary>
	/// Datamatrix format mode
	/// </summary>
	public enum DataMatrixFormatMode {FM_10X10 = 0, FM_12X12 = 1, FM_14X14 = 2, FM_16X16 = 3, FM_18X18 = 4, FM_20X20 = 5, 
		                              /// <summary>
		                              /// Members 0 to 23 are square sizes in increasing order. The
		                              /// number is a position, not the size itself, so FM_32X32 is
		                              /// 9.
		                              /// </summary>
		                              FM_22X22 = 6, FM_24X24 = 7, FM_26X26 = 8, FM_32X32 = 9, FM_36X36 = 10, FM_40X40 = 11,
		                              FM_44X44 = 12, FM_48X48 = 13, FM_52X52 = 14, FM_64X64 = 15, FM_72X72 = 16, FM_80X80 = 17, 
		                              FM_88X88 = 18, FM_96X96 = 19, FM_104X104 = 20, FM_120X120 = 21, FM_132X132 = 22, FM_144X144 = 23,
		                              /// <summary>
		                              /// Members 24 to 29 are the rectangular sizes.
		                              /// ParseDataMatrixFormatMode accepts exactly 0 to 29, so
		                              /// adding a size means changing that bound too.
		                              /// </summary>
		                              FM_8X18 = 24, FM_8X32 = 25, FM_12X26 = 26, FM_12X36 = 27, FM_16X36 = 28, FM_16X48 = 29 };

	/// <summary>
	/// FNC1 for Code128
	/// </summary>
	public enum FNC1 {None = 0 , First = 1, Second = 2 };

	/// <summary>
	/// The orientation
	/// </summary>
	public enum Orientation {Degree0 = 0 , Degree90 = 1 , Degree180 = 2 , Degree270 = 3};

	/// <summary>
	/// PDF417 data mode
	/// </summary>
	public enum PDF417DataMode {Auto = 0 , Text = 1 ,	Byte = 2 , Numeric = 3 };

	/// <summary>
	/// PDF417 error correction level
	/// </summary>
	public enum PDF417ECL {ECL_0 = 0 ,ECL_1 = 1 ,	ECL_2 = 2 ,ECL_3 = 3 ,ECL_4 = 4 ,ECL_5 = 5 ,	ECL_6 = 6 ,ECL_7 = 7 ,ECL_8 = 8 };

	/// <summary>
	/// QRCode datamode
	/// </summary>
	public enum QRCodeDataMode { Auto = 0, AlphaNumeric = 1, Byte = 2, Numeric = 3, Kanji = 4 , Customer = 5}

	/// <summary>
	/// QRCode error correction level
	/// </summary>
	public enum QRCodeECL {L = 0 , M = 1 , Q = 2 , H = 3 }
	
	/// <summary>
	/// QRCode version
	/// </summary>
	public enum QRCodeVersion { V1 = 1, V2 = 2, V3 = 3, V4 = 4, V5 = 5, V6 = 6, V7 = 7, V8 = 8, V9 = 9, V10 = 10, V11 = 11,
		V12 = 12, V13 = 13, V14 = 14, V15 = 15, V16 = 16, V17 = 17, V18 = 18, V19 = 19, V20 = 20, V21 = 21, V22 = 22,
		V23 = 23, V24 = 24, V25 = 25, V26 = 26, V27 = 27, V28 = 28, V29 = 29, V30 = 30, V31 = 31, V32 = 32, V33 = 33, 
		/// <summary>
		/// There is no V0, so default(QRCodeVersion) is 0 and names no version. ParseQrCodeVersion
		/// accepts only 1 to 40.
		/// </summary>
		V34 = 34, V35 = 35, V36 = 36, V37 = 37, V38 = 38, V39 = 39, V40 = 40	} ;

	/// <summary>
	/// Barcode symbology
	/// </summary>
	public enum Symbology { Codabar = 0, Code11 = 1, Code2of5 = 2, Interleaved2of5 = 3, Code39 = 4, Code39ex = 5, Code93 = 6,
		Code128Auto = 7, Code128A = 8, Code128B = 9, Code128C = 10, EAN128 = 11, EAN8 = 12, EAN8Sup2 = 13, EAN8Sup5 = 14,
		EAN13 = 15, EAN13Sup2 = 16, EAN13Sup5 = 17, ISBN = 18, ISBNSup2 = 19, ISBNSup5 = 20, ISSN = 21, ISSNSup2 = 22,
		ISSNSup5 = 23, ITF14 = 24, Identcode = 25, Leitcode = 26, MSI = 27, MSI10 = 28, MSI11 = 29, MSI1010 = 30,
		MSI1110 = 31, IntelligentMail = 32, Planet = 33, Postnet = 34, RM4SCC = 35, UPCA = 36, UPCASup2 = 37,
		/// <summary>
		/// The two-dimensional symbologies start at 101, leaving 42 to 100 unused. Setting text is
		/// cast straight to these numbers, so renumbering changes what stored settings mean.
		/// </summary>
		UPCASup5 = 38, UPCE = 39, UPCESup2 = 40, UPCESup5 = 41, DataMatrix = 101, PDF417 = 102, QRCode = 103 } ;
}
