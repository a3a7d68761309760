/*
 * Value types hold curve data: a CurveSet carries a list of CurveData entries, each pairing named
 * value lists with a CurveProperties record; no behavior is defined here.
 */
using System.Collections.Generic;

namespace SelmeVex
{
	/// <summary>
	/// As a struct, a copy shares the same List instances with the original, and a default instance
	/// has every list null.
	/// </summary>
	internal struct CurveData
	{
		public int FileID;
		public string Name;
		public string Side;
		public List<int> Nominal;
		public List<double> TargetAbs;
		public List<double> TargetRel;
		public List<double> MeasuredAbs;
		public List<double> MeasuredRel;
		public List<double> TransferAbs;
		public List<double> TransferRel;
		public CurveProperties Properties;
	}

	/// <summary>
	/// Every setting is a string, so numbers and flags must be parsed by the reader.
	/// </summary>
	internal struct CurveProperties
	{
		public string ClipToZeroBelow;
		public string MaxDotPercentage;
		public string AlwaysKeep100;
		public string EnableMinDotPercentage;
		public string EnableMaxDotPercentage;
		public string EnableClipToZeroBelow;
		public string DMin;
		public string DMax;
		public string Yule_Nielsen_Factor;
		public string ShowAsDensity;
		public string CallibratedModeOn;
		public string UseMeasuredPoints;
		public string SmoothCurve;
		public string IgnoreDiscrepancies;
		public string MinDotPercentage;
	}

	internal struct CurveSet
	{
		public string Measurements;
		public string Compensation;
		public List<CurveData> Data;
	}
}
