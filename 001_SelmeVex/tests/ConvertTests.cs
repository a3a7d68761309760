/*
 * Each test runs FENRIRIO_Convert.Convert on files with fixed names in the temp folder. WriteInput
 * builds a two-ink curves file. The tests check either the written text or that a non-empty
 * message comes back.
 */
using System.IO;
using SelmeVex;
using Xunit;

public class ConvertTests
{
	static string Temp(string name) => Path.Combine(Path.GetTempPath(), "SelmeVexTests_" + name);

	// Written as FENRIRIO's Export writes it: the ink's name, then X YT YT_REL YM YM_REL YCTP_OUT YCTP_OUT_REL.
	static string WriteInput()
	{
		var path = Temp("in.txt");
		File.WriteAllLines(path, new[]
		{
			"Cyan", "0\t0\t0\t0\t0\t0\t0", "50\t64\t14\t67.5\t17.5\t46.25\t-3.75", "100\t100\t0\t100\t0\t100\t0",
			"Black", "0\t0\t0\t0\t0\t0\t0", "50\t66\t16\t65\t15\t51.126\t1.126", "100\t100\t0\t100\t0\t100\t0"
		});
		return path;
	}

	[Fact]
	public void Convert_TXT_writes_each_ink_curves()
	{
		var output = Temp("out.txt");
		// Deleting first means a failed write cannot leave an earlier run's output to be read.
		File.Delete(output);

		var result = FENRIRIO_Convert.Convert("TXT".ToCharArray(), WriteInput().ToCharArray(), output.ToCharArray());

		Assert.Empty(result);
		var lines = File.ReadAllLines(output);
		Assert.Equal("Cyan", lines[0]);
		Assert.Equal("50\t64\t14\t67.5\t17.5\t46.25\t-3.75", lines[3]);
		Assert.Equal("Black", lines[6]);
		// 51.126 and 1.126 round to 51.13 and 1.13 through "0.##".
		Assert.Equal("50\t66\t16\t65\t15\t51.13\t1.13", lines[9]);
		// Each ink gives six lines: its name, the header, three points and an empty line.
		Assert.Equal(12, lines.Length);
	}

	[Fact]
	public void Convert_unknown_format_returns_message()
	{
		var result = FENRIRIO_Convert.Convert("PDF".ToCharArray(), WriteInput().ToCharArray(), Temp("out2.txt").ToCharArray());

		Assert.Contains("PDF", new string(result));
	}

	[Fact]
	public void Convert_missing_input_returns_message()
	{
		var result = FENRIRIO_Convert.Convert("TXT".ToCharArray(), Temp("none.txt").ToCharArray(), Temp("out3.txt").ToCharArray());

		Assert.NotEmpty(result);
		// Read throws before WriteTxt runs, so no output file is opened.
		Assert.False(File.Exists(Temp("out3.txt")));
	}

	[Fact]
	public void Convert_unwritable_output_returns_message()
	{
		// Nothing creates this folder, so the StreamWriter constructor throws.
		var output = Path.Combine(Temp("no_such_folder"), "out.txt");

		var result = FENRIRIO_Convert.Convert("TXT".ToCharArray(), WriteInput().ToCharArray(), output.ToCharArray());

		Assert.NotEmpty(result);
	}
}
