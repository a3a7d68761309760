using System;
using System.Collections.Generic;
using System.Globalization;
using System.IO;

namespace SelmeVex
{
	/// <summary>
	/// Converts the curves file that FENRIRIO's Export writes (per ink: a line with its name, then
	/// one tab-separated line per point: X, YT, YT_REL, YM, YM_REL, YCTP_OUT, YCTP_OUT_REL, invariant
	/// culture) into the chosen format. The only format is "TXT" (Curves text (.txt)).
	/// </summary>
	public static class FENRIRIO_Convert
	{
		/// <summary>
		/// Returns an empty array on success, else the message text.
		/// </summary>
		public static char[] Convert(char[] format, char[] inFile, char[] outFile)
		{
			if (new string(format) != "TXT")
				return ("Unknown export format: " + new string(format)).ToCharArray();
			CurveSet curves;
			try
			{
				curves = Read(new string(inFile));
			}
			catch (Exception e)
			{
				return ("Cannot read the curves file " + new string(inFile) + ": " + e.Message).ToCharArray();
			}
			try
			{
				WriteTxt(curves, new string(outFile));
			}
			catch (Exception e)
			{
				return ("Cannot write " + new string(outFile) + ": " + e.Message).ToCharArray();
			}
			return new char[0];
		}

		static CurveSet Read(string path)
		{
			var curves = new CurveSet { Data = new List<CurveData>() };
			foreach (var line in File.ReadAllLines(path))
			{
				var f = line.Split('\t');
				if (f.Length == 1)
				{
					curves.Data.Add(new CurveData
					{
						Name = line, Nominal = new List<int>(),
						TargetAbs = new List<double>(), TargetRel = new List<double>(),
						MeasuredAbs = new List<double>(), MeasuredRel = new List<double>(),
						TransferAbs = new List<double>(), TransferRel = new List<double>()
					});
					continue;
				}
				// The copy shares the lists with the one held in Data.
				var c = curves.Data[curves.Data.Count - 1];
				c.Nominal.Add(int.Parse(f[0], CultureInfo.InvariantCulture));
				c.TargetAbs.Add(double.Parse(f[1], CultureInfo.InvariantCulture));
				c.TargetRel.Add(double.Parse(f[2], CultureInfo.InvariantCulture));
				c.MeasuredAbs.Add(double.Parse(f[3], CultureInfo.InvariantCulture));
				c.MeasuredRel.Add(double.Parse(f[4], CultureInfo.InvariantCulture));
				c.TransferAbs.Add(double.Parse(f[5], CultureInfo.InvariantCulture));
				c.TransferRel.Add(double.Parse(f[6], CultureInfo.InvariantCulture));
			}
			return curves;
		}

		/// <summary>
		/// Per ink: its name, a header line, one tab-separated line per nominal point (values with
		/// up to two decimals), then an empty line.
		/// </summary>
		static void WriteTxt(CurveSet curves, string path)
		{
			using (var w = new StreamWriter(path))
				foreach (var c in curves.Data)
				{
					w.WriteLine(c.Name);
					w.WriteLine("Nominal\tTarget\tTarget rel\tMeasured\tMeasured rel\tNew calibration\tNew calibration rel");
					for (int i = 0; i < c.Nominal.Count; i++)
						w.WriteLine(string.Join("\t", c.Nominal[i].ToString(CultureInfo.InvariantCulture),
							N(c.TargetAbs[i]), N(c.TargetRel[i]), N(c.MeasuredAbs[i]), N(c.MeasuredRel[i]),
							N(c.TransferAbs[i]), N(c.TransferRel[i])));
					w.WriteLine();
				}
		}

		static string N(double v) => v.ToString("0.##", CultureInfo.InvariantCulture);
	}
}
