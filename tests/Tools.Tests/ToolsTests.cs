// Runs each upgrade tool (out/NUTSUB11x/NUTSUB11x, built by scripts/build.sh) against fresh databases
// made by scripts/setup.sh DIR --no-tools, and checks the rows, exit code and log it leaves.
using System.Data.Odbc;
using System.Diagnostics;
using Xunit;

[assembly: CollectionBehavior(DisableTestParallelization = true)]

/// <summary>
/// xUnit builds a new instance for each test, so dirs holds only the temporary directories made by
/// the current test, and Dispose removes them afterwards.
/// </summary>
public class ToolsTests : IDisposable
{
    /// <summary>
    /// Resolved once for the whole test run. Every script, tool and driver path below is built from
    /// it.
    /// </summary>
    static readonly string Root = FindRoot();
    readonly List<string> dirs = new();

    public void Dispose() => dirs.ForEach(d => Directory.Delete(d, true));

    /// <summary>
    /// Climbs from the test binary's folder, one parent at a time, until a folder holding
    /// scripts/setup.sh is found. That folder is the repository root.
    /// </summary>
    static string FindRoot()
    {
        var dir = AppContext.BaseDirectory;
        while (!File.Exists(Path.Combine(dir, "scripts", "setup.sh")))
            dir = Path.GetDirectoryName(dir);
        return dir;
    }

    static (int code, string output) Run(string exe, string args, string odbcDir = null)
    {
        // Both streams are redirected so the caller gets the child's whole output to use as an
        // assertion message.
        var psi = new ProcessStartInfo(exe, args) { RedirectStandardOutput = true, RedirectStandardError = true };
        if (odbcDir != null)
        {
            // These unixODBC variables make the driver manager read its ini files from the test
            // directory, so a tool resolves its DSNs against that test's databases.
            psi.Environment["ODBCSYSINI"] = odbcDir;
            psi.Environment["ODBCINI"] = Path.Combine(odbcDir, "odbc.ini");
        }
        using var p = Process.Start(psi);
        // Stdout is drained asynchronously while stderr is read on this thread. Without this,
        // either pipe could fill up and stall the child.
        var output = p.StandardOutput.ReadToEndAsync();
        var error = p.StandardError.ReadToEnd();
        p.WaitForExit();
        // Stdout is placed ahead of stderr in the returned text.
        return (p.ExitCode, output.Result + error);
    }

    string FreshDir()
    {
        var dir = Directory.CreateTempSubdirectory("tools-tests-").FullName;
        // The directory is recorded before setup.sh runs, so Dispose deletes it even when the
        // setup assertion fails.
        dirs.Add(dir);
        var (code, output) = Run("bash", $"{Root}/scripts/setup.sh {dir} --no-tools");
        // When setup fails, its combined output becomes the failure message.
        Assert.True(code == 0, output);
        return dir;
    }

    /// <summary>
    /// The sqlite3 shell prints columns joined by '|' and rows joined by newlines, and Trim drops
    /// the final newline. Because the SQL is wrapped in double quotes, statements passed here use
    /// only single quotes.
    /// </summary>
    static string Sql(string dir, string db, string sql) =>
        Run("sqlite3", $"{dir}/{db}.mdb \"{sql}\"").output.Trim();

    /// <summary>
    /// The log sits beside the tool binary, not in the test directory, so every test shares it.
    /// Tests that provoke a log delete it afterwards, so later checks for its absence still hold.
    /// </summary>
    static string Log(string tool) => Path.Combine(Root, "out", tool, tool + ".log");

    // Under setup.sh's lock: a tool refuses to run beside another copy of itself.
    static int Tool(string tool, string dir) =>
        Run("flock", $"{Root}/out/.tools.lock {Root}/out/{tool}/{tool}", dir).code;

    [Fact]
    public void Nutsub111_AddsItsFiveKinds_AndASecondRunUpdatesThem()
    {
        var dir = FreshDir();
        Assert.Equal(0, Tool("NUTSUB111", dir));
        // No log file means the tool recorded no error.
        Assert.False(File.Exists(Log("NUTSUB111")));
        Assert.Equal("296|2021-08-23 00:00:00.000\nP19|2021-08-23 00:00:00.000\nP20|2021-08-23 00:00:00.000\n" +
                     "P21|2021-08-23 00:00:00.000\nP22|2021-08-23 00:00:00.000",
            Sql(dir, "N_DensoDB", "SELECT N1030_DATASBT, N1030_SYSREGDATE FROM N1030_DATASBTTBL ORDER BY 1"));

        // Renames one kind so the second run can show it rewrites the name instead of adding
        // another row.
        Sql(dir, "N_DensoDB", "UPDATE N1030_DATASBTTBL SET N1030_DATASBTNM = 'old' WHERE N1030_DATASBT = 'P20'");
        Assert.Equal(0, Tool("NUTSUB111", dir));
        // The count stays 5 and P20 has its name back, so the rerun updated the rows in place.
        Assert.Equal("5|高額対象者一覧（公費負担者）", Sql(dir, "N_DensoDB",
            "SELECT COUNT(*), (SELECT N1030_DATASBTNM FROM N1030_DATASBTTBL WHERE N1030_DATASBT = 'P20') FROM N1030_DATASBTTBL"));
    }

    [Fact]
    public void Nutsub112_AddsM11()
    {
        var dir = FreshDir();
        Assert.Equal(0, Tool("NUTSUB112", dir));
        Assert.Equal("M11|障害支援区分認定データ|g14|2023-01-23 00:00:00.000", Sql(dir, "N_DensoDB",
            "SELECT N1030_DATASBT, N1030_DATASBTNM, N1030_DUMMY, N1030_SYSUPDDATE FROM N1030_DATASBTTBL"));
    }

    [Fact]
    public void Nutsub113_AddsDataKindsAndPrintKinds()
    {
        var dir = FreshDir();
        Assert.Equal(0, Tool("NUTSUB113", dir));
        Assert.Equal("164,165,5K1,5K2,5K3,5K4,643,644", Sql(dir, "N_DensoDB",
            "SELECT group_concat(N1030_DATASBT) FROM (SELECT N1030_DATASBT FROM N1030_DATASBTTBL ORDER BY 1)"));
        Assert.Equal("E20,E21,E22,E23", Sql(dir, "N_DensoDB",
            "SELECT group_concat(N2030_DATASBT) FROM (SELECT N2030_DATASBT FROM N2030_PRTDATASBTTBL ORDER BY 1)"));
    }

    [Fact]
    public void Nutsub113_KeepsNoRowsWhenThePrintTableFails()
    {
        var dir = FreshDir();
        // Dropping the print-kind table makes the tool's print-kind step fail.
        Sql(dir, "N_DensoDB", "DROP TABLE N2030_PRTDATASBTTBL");
        Assert.Equal(1, Tool("NUTSUB113", dir));
        Assert.Contains("N2030_PRTDATASBTTBL", File.ReadAllText(Log("NUTSUB113")));
        File.Delete(Log("NUTSUB113"));
        // Zero rows here shows the data-kind rows were not kept after the print-table failure.
        Assert.Equal("0", Sql(dir, "N_DensoDB", "SELECT COUNT(*) FROM N1030_DATASBTTBL"));
    }

    [Fact]
    public void Nutsub114_CreatesTheCommissionTablesAndCodes()
    {
        var dir = FreshDir();
        Assert.Equal(0, Tool("NUTSUB114", dir));
        Assert.False(File.Exists(Log("NUTSUB114")));
        // 'N901__G%' is N901, two single characters, then G, so it matches N9014_GENIDOTBL and
        // N9015_GENTEITBL. The second pattern adds the two TRANSKBN tables.
        Assert.Equal("N9014_GENIDOTBL|N9014_TRANSKBN|N9015_GENTEITBL|N9015_TRANSKBN", Sql(dir, "N_EntryDB",
            "SELECT group_concat(name, '|') FROM (SELECT name FROM sqlite_master WHERE name LIKE 'N901__G%' OR name LIKE '%TRANSKBN' ORDER BY 1)"));
        // Each item is a code kind and its row count; for example, 528|3 means three codes of kind
        // 528.
        Assert.Equal("528|3,529|2,530|2,531|3,532|2", Sql(dir, "N_EntryDB",
            "SELECT group_concat(k) FROM (SELECT N9010_CODEKBN || '|' || COUNT(*) AS k FROM N9010_CODETBL WHERE N9010_CODEKBN >= 528 GROUP BY N9010_CODEKBN)"));
    }

    [Fact]
    public void Nutsub114_LeavesTheDatabaseAloneWhenN9014Exists()
    {
        var dir = FreshDir();
        // With this table already present, the tool exits 0 but adds neither codes nor
        // N9015_GENTEITBL.
        Sql(dir, "N_EntryDB", "CREATE TABLE N9014_GENIDOTBL (N9014_HOKENSYANO TEXT(10))");
        Assert.Equal(0, Tool("NUTSUB114", dir));
        Assert.Equal("0|0", Sql(dir, "N_EntryDB",
            "SELECT (SELECT COUNT(*) FROM N9010_CODETBL WHERE N9010_CODEKBN >= 528), (SELECT COUNT(*) FROM sqlite_master WHERE name = 'N9015_GENTEITBL')"));
    }

    [Theory]
    [InlineData("NUTSUB111", 1)]
    [InlineData("NUTSUB112", 1)]
    [InlineData("NUTSUB113", 1)]
    [InlineData("NUTSUB114", 0)] // its Main returns nothing: only the log tells
    public void WithoutTheDsn_TheToolLogsTheError(string tool, int exitCode)
    {
        var dir = FreshDir();
        // An empty odbc.ini defines no DSNs, so the tool's connection fails in the driver manager.
        File.WriteAllText(Path.Combine(dir, "odbc.ini"), "");
        Assert.Equal(exitCode, Tool(tool, dir));
        Assert.Contains("Data source name not found", File.ReadAllText(Log(tool)));
        File.Delete(Log(tool));
    }

    [Fact]
    public void ADateWrittenAsAnAccessLiteralOrAsText_IsFoundByABoundDateTime()
    {
        var dir = FreshDir();
        // The connection names the driver library directly, so it needs no DSN and no ini
        // variables.
        using var cn = new OdbcConnection($"Driver={Root}/out/lib/libaccessodbc.so;Database={dir}/N_EntryDB.mdb");
        cn.Open();
        // Both date columns are written as Access # literals. The second one is padded with spaces
        // and zeros.
        new OdbcCommand("INSERT INTO N9013_KANKSTTBL VALUES('0000131029','131029','NEA01',#2024/4/5 9:07:03#,# 2024/04/05 9:07:03 #,NULL)", cn)
            .ExecuteNonQuery();
        // The same moment is stored again, this time as plain text strings.
        new OdbcCommand("INSERT INTO N9013_KANKSTTBL VALUES('0000131037','131037','NEA01','2024/04/05 9:07:03','2024/04/05 9:07:03',NULL)", cn)
            .ExecuteNonQuery();
        var find = new OdbcCommand("SELECT COUNT(*), MIN(N9013_SYSREGDATE) FROM N9013_KANKSTTBL WHERE N9013_SYSUPDDATE = ?", cn);
        find.Parameters.Add("d", OdbcType.DateTime).Value = new DateTime(2024, 4, 5, 9, 7, 3);
        using var found = find.ExecuteReader();
        Assert.True(found.Read());
        // A count of 2 shows the bound DateTime matches both the literal form and the text form.
        Assert.Equal(2, found.GetInt32(0));
        Assert.Equal(new DateTime(2024, 4, 5, 9, 7, 3), found.GetDateTime(1));
    }
}
