using System;
using KeepAutomation.Barcode;

namespace BarcodeSupport
{
	/// <summary>
	/// Each parser maps setting text to an enum and returns the supplied default instead of
	/// throwing on null, unknown or malformed text.
	/// </summary>
	internal class ValueParsers
	{
		internal static Symbology ParseSymbology(String sSymbology, Symbology _default)
		{
			try
			{
				// int.Parse throws on null, non-numeric or out-of-Int32 text, and the catch turns
				// each case into _default. Surrounding spaces and a sign are accepted, so " 7"
				// gives Code128Auto.
				int symbologyType = int.Parse(sSymbology);
				return (Symbology)symbologyType;
			}
			catch (Exception)
			{
				return _default;
			} 
		}

		internal static BarcodeUnit ParseBarcodeUnit(String _unit, BarcodeUnit _default)
		{
			if (_unit == null) return _default;
			// Names match in any letter case, but digits must match exactly, so " 1" or "01"
			// yields the default. The int.Parse based parsers below accept such text.
			if (_unit.ToUpper().Equals("PIXEL") || _unit.Equals("0")) return BarcodeUnit.Pixel;
			if (_unit.ToUpper().Equals("CM") || _unit.Equals("1")) return BarcodeUnit.Cm;
			if (_unit.ToUpper().Equals("INCH") || _unit.Equals("2")) return BarcodeUnit.Inch;
			return _default;
		}

		internal static Orientation ParseOrientation(String _digits, Orientation _default)
		{
			if (_digits == null) return _default;
			// Only the digits 0 to 3 are recognised, so degree text such as "90" returns the
			// default.
			if (_digits.Equals("0")) return Orientation.Degree0;
			if (_digits.Equals("1")) return Orientation.Degree90;
			if (_digits.Equals("2")) return Orientation.Degree180;
			if (_digits.Equals("3")) return Orientation.Degree270;
			return _default;
		}

		internal static FNC1 ParseFnc1(String _fnc1, FNC1 _default)
		{
			if (_fnc1 == null) return _default;
			if (_fnc1.Equals("0")) return FNC1.None ;
			if (_fnc1.Equals("1")) return FNC1.First;
			if (_fnc1.Equals("2")) return FNC1.Second;
			return _default;
		}

		internal static CodabarStartStopChar ParseCodabarStartStopChar(String _char, CodabarStartStopChar _default)
		{
			if (_char == null) return _default;
			if (_char.ToUpper().Equals("A")) return CodabarStartStopChar.A;
			if (_char.ToUpper().Equals("B")) return CodabarStartStopChar.B;
			if (_char.ToUpper().Equals("C")) return CodabarStartStopChar.C;
			if (_char.ToUpper().Equals("D")) return CodabarStartStopChar.D;
			return _default;
		}

		internal static DataMatrixDataMode ParseDataMatrixDataMode(String _dataMode, DataMatrixDataMode _default)
		{
			if (_dataMode == null) return _default;
			try
			{
				int _dataModeValue = int.Parse(_dataMode);
				// Text that is not a whole number, or that falls outside the accepted range,
				// yields the default.
				if ( _dataModeValue >= 0 && _dataModeValue <= 7)
					return (DataMatrixDataMode)_dataModeValue;
				else
					return _default ;
			}
			catch(Exception )
			{
				return _default;
			}
		}

		internal static DataMatrixFormatMode ParseDataMatrixFormatMode(String _formatMode, DataMatrixFormatMode _default)
		{
			if (_formatMode == null) return _default;
			try
			{
				int _formatModeValue = int.Parse(_formatMode);
				// 0 to 29 covers every DataMatrixFormatMode member, square and rectangular, so
				// "30" gives the default.
				if ( _formatModeValue >= 0 && _formatModeValue <= 29)
					return (DataMatrixFormatMode)_formatModeValue;
				else
					return _default ;
			}
			catch(Exception )
			{
				return _default;
			}
		}

		internal static PDF417DataMode ParsePdf417DataMode(String _dataMode, PDF417DataMode _default)
		{
			if (_dataMode == null) return _default;
			try
			{
				int _dataModeValue = int.Parse(_dataMode);
				if ( _dataModeValue >= 0 && _dataModeValue <= 4)
					return (PDF417DataMode)_dataModeValue;
				else
					return _default ;
			}
			catch(Exception )
			{
				return _default;
			}
		}

		internal static PDF417ECL ParsePdf417Ecl(String _pdf417ECL, PDF417ECL _default)
		{
			if (_pdf417ECL == null) return _default;
			try
			{
				int _eclValue = int.Parse(_pdf417ECL);
				if ( _eclValue >= 0 && _eclValue <= 8)
					return (PDF417ECL)_eclValue;
				else
					return _default ;
			}
			catch(Exception )
			{
				return _default;
			}
		}

		internal static QRCodeDataMode ParseQrCodeDataMode(String _dataMode, QRCodeDataMode _default)
		{
			if (_dataMode == null) return _default;
			try
			{
				int _dataModeValue = int.Parse(_dataMode);
				if ( _dataModeValue >= 0 && _dataModeValue <= 5)
					return (QRCodeDataMode)_dataModeValue;
				else
					return _default ;
			}
			catch(Exception )
			{
				return _default;
			}
		}

		internal static QRCodeECL ParseQrCodeEcl(String _ecl, QRCodeECL _default)
		{
			if (_ecl == null) return _default;
			try
			{
				int _eclValue = int.Parse(_ecl);
				// 0 to 3 maps to L, M, Q and H in that order, so "2" gives Q.
				if ( _eclValue >= 0 && _eclValue <= 3)
					return (QRCodeECL)_eclValue;
				else
					return _default ;
			}
			catch(Exception )
			{
				return _default;
			}
		}

		internal static QRCodeVersion ParseQrCodeVersion(String _version, QRCodeVersion _default)
		{
			if (_version == null) return _default;
			try
			{
				int _versionValue = int.Parse(_version);
				// Versions are numbered from 1, so "0" and "41" both return the default.
				if ( _versionValue >= 1 && _versionValue <= 40)
					return (QRCodeVersion)_versionValue;
				else
					return _default ;
			}
			catch(Exception )
			{
				return _default;
			}
		}
	}	
}
