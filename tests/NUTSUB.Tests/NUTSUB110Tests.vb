Imports System.Diagnostics
Imports System.IO
Imports Xunit

' NUTSUB110 through its apphost, on N_EntryDB as scripts/setup.sh --no-tools creates it (the shipped,
' pre-tool schema). The tool ends at once when another process has its name, so runs take the lock
' that scripts/setup.sh takes for the tools.
Public Class NUTSUB110Tests
    Implements IDisposable

    ''' <summary>
    ''' Walks up from the test binaries' folder to the checkout that holds NUTSUB.
    ''' </summary>
    Private Shared ReadOnly Root As String = FindRoot()
    ''' <summary>
    ''' Compared against the whole of Err.log after trailing whitespace is trimmed.
    ''' </summary>
    Private Const DsnError As String = "異常終了：ＯＤＢＣのＤＳＮ情報が取得できません。"

    <Fact>
    Public Sub Upgrades_N9004_N9006_N9008_once()
        Dim dir As String = NewSetup()
        ' Before the upgrade the old column exists as TEXT(6).
        Assert.Equal("N9004_SIN1GENGAK TEXT(6)", Columns(dir, "N9004_TEISEITBL", "N9004_SIN1GENGAK"))
        Run(dir, dir)

        ' An empty result means no column by that name is left.
        Assert.Equal("", Columns(dir, "N9004_TEISEITBL", "N9004_SIN1GENGAK"))
        Assert.Equal("N9004_TOKSYOKUGENGAKTAN TEXT(4)", Columns(dir, "N9004_TEISEITBL", "N9004_TOKSYOKUGENGAKTAN"))
        For Each t As String In {"N9006_SGSARVIDOTBL", "N9008_SGSARVTSTBL"}
            ' The first five characters give the column prefix, e.g. "N9006".
            Dim p As String = t.Substring(0, 5)
            Dim expected As New List(Of String)
            For i As Integer = 1 To 5
                expected.Add(p & "_YOKAIG" & i & "JSKBNCD TEXT(1)")
                expected.Add(p & "_YOKAIG" & i & "JSKBNNM TEXT(20)")
            Next
            ' In LIKE, '_' matches any single character, so "N9006_YOKAIG_JSKBN%" matches the
            ' digits 1–5; ten columns are expected, in cid order.
            Assert.Equal(String.Join(vbLf, expected), Columns(dir, t, p & "_YOKAIG_JSKBN%"))
        Next
        Assert.False(File.Exists(LogPath(dir)), "Err.log after a good run")

        ' The second run must leave the whole schema text unchanged and write no log.
        Dim afterFirst As String = Schema(dir)
        Run(dir, dir)
        Assert.Equal(afterFirst, Schema(dir))
        Assert.False(File.Exists(LogPath(dir)), "Err.log after the second run")
    End Sub

    <Fact>
    Public Sub Without_the_DSN_logs_and_changes_nothing()
        Dim dir As String = NewSetup()
        Dim before As String = Schema(dir)
        ' An empty folder used as the ODBC configuration directory, so the DSN cannot be found.
        Dim noDsn As String = Path.Combine(dir, "no-dsn")
        Directory.CreateDirectory(noDsn)
        Run(dir, noDsn, 1)

        Assert.Equal(before, Schema(dir))
        Assert.Equal(DsnError, File.ReadAllText(LogPath(dir)).TrimEnd())
    End Sub

    <Fact>
    Public Sub A_failing_table_rolls_back_the_others()
        Dim dir As String = NewSetup()
        ' Dropping one table makes its upgrade fail. An unchanged schema then shows the other two
        ' tables' changes were undone.
        Sqlite(dir, "DROP TABLE N9008_SGSARVTSTBL")
        Dim before As String = Schema(dir)
        Run(dir, dir, 1)

        Assert.Equal(before, Schema(dir))
        Assert.StartsWith("異常終了：", File.ReadAllText(LogPath(dir)))
    End Sub

    Private m_dirs As New List(Of String)

    ''' <summary>
    ''' xUnit makes a new instance for each test and disposes it afterwards, so this deletes only
    ''' that test's folders, recursively.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        For Each d As String In m_dirs
            Directory.Delete(d, True)
        Next
    End Sub

    ' A fresh folder with the DSN files and databases, and a copy of the built tool in DIR/NUTSUB110.
    Private Function NewSetup() As String
        Dim dir As String = Directory.CreateTempSubdirectory("nutsub110-").FullName
        m_dirs.Add(dir)
        ' Only the databases and DSN files matter here, not the later Windows settings step.
        Dim setupLog As String = Exec("bash", {Path.Combine(Root, "scripts", "setup.sh"), dir, "--no-tools"}, Root, Nothing, False)
        Assert.True(File.Exists(Path.Combine(dir, "N_EntryDB.mdb")), "setup: " & setupLog)
        Dim built As String = Path.Combine(Root, "out", "NUTSUB110")
        ' The tool must already be built; only the copy in the temporary folder is run.
        Assert.True(File.Exists(Path.Combine(built, "NUTSUB110")), "build first: scripts/build.sh")
        Exec("cp", {"-r", built, Path.Combine(dir, "NUTSUB110")}, Root, Nothing, True)
        Return dir
    End Function

    ' The tool writes My.Application.Info.DirectoryPath & "\Err.log"; on Linux that is one file
    ' named "NUTSUB110\Err.log" in the folder above the program's.
    Private Shared Function LogPath(ByVal dir As String) As String
        Return Path.Combine(dir, "NUTSUB110\Err.log")
    End Function

    ' exitCode: what the tool must end with (1 after a failed upgrade).
    Private Shared Sub Run(ByVal dir As String, ByVal odbcDir As String, Optional ByVal exitCode As Integer = 0)
        ' unixODBC reads its driver and DSN files from these two variables, so each run sees only
        ' the chosen folder.
        Dim env As New Dictionary(Of String, String) From {
            {"ODBCSYSINI", odbcDir}, {"ODBCINI", Path.Combine(odbcDir, "odbc.ini")}}
        ' flock holds the shared lock file for as long as the tool runs.
        Exec("flock", {Path.Combine(Root, "out", ".tools.lock"), Path.Combine(dir, "NUTSUB110", "NUTSUB110")}, dir, env, True, exitCode)
    End Sub

    ' Each column as "name type", in table order, whose name is LIKE the pattern.
    Private Shared Function Columns(ByVal dir As String, ByVal table As String, ByVal pattern As String) As String
        ' TrimEnd removes sqlite3's trailing newline, so no matching column gives "".
        Return Sqlite(dir, "SELECT name || ' ' || type FROM pragma_table_info('" & table & "') WHERE name LIKE '" & pattern & "' ORDER BY cid").TrimEnd()
    End Function

    Private Shared Function Schema(ByVal dir As String) As String
        ' Every object's name and SQL text, ordered by name, used as a before/after snapshot.
        Return Sqlite(dir, "SELECT name, sql FROM sqlite_master ORDER BY name")
    End Function

    Private Shared Function Sqlite(ByVal dir As String, ByVal sql As String) As String
        Return Exec("sqlite3", {Path.Combine(dir, "N_EntryDB.mdb"), sql}, dir, Nothing, True)
    End Function

    Private Shared Function Exec(ByVal file As String, ByVal args As String(), ByVal cwd As String, ByVal env As Dictionary(Of String, String), ByVal check As Boolean, Optional ByVal exitCode As Integer = 0) As String
        Dim psi As New ProcessStartInfo(file) With {.WorkingDirectory = cwd, .RedirectStandardOutput = True, .RedirectStandardError = True}
        For Each a As String In args
            psi.ArgumentList.Add(a)
        Next
        If env IsNot Nothing Then
            For Each kv In env
                psi.Environment(kv.Key) = kv.Value
            Next
        End If
        Using p As Process = Process.Start(psi)
            ' Standard error is drained asynchronously while standard output is read, so neither
            ' full pipe can block the child.
            Dim err = p.StandardError.ReadToEndAsync()
            Dim out As String = p.StandardOutput.ReadToEnd()
            ' Fails after 120 seconds instead of hanging the test run.
            Assert.True(p.WaitForExit(120000), file & " did not end")
            If check Then Assert.True(p.ExitCode = exitCode, file & " exit " & p.ExitCode & ": " & err.Result)
            ' Standard output has CRLF normalised to LF and standard error appended after it.
            Return out.Replace(vbCrLf, vbLf) & err.Result
        End Using
    End Function

    Private Shared Function FindRoot() As String
        Dim d As New DirectoryInfo(AppContext.BaseDirectory)
        ' If no parent folder contains NUTSUB, d ends as Nothing and d.FullName throws while the
        ' shared field is initialised.
        While d IsNot Nothing AndAlso Not Directory.Exists(Path.Combine(d.FullName, "NUTSUB"))
            d = d.Parent
        End While
        Return d.FullName
    End Function

End Class
