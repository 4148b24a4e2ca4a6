' Nea: reaches NEA01's own parts from tests (test helper, not program code). NEA01's forms and its module
' NEA_Comn are Friend, so they are reached by reflection, never by changing the program.
'
' Usage:
'   Nea.Start()                          ' fresh databases, then Main's own steps up to the log-on screen
'   Dim f = Nea.Form("NEAG99")           ' a form's default instance (the one NEA01's code shows)
'   Nea.Comn("g_strUserID")              ' a NEA_Comn global; Nea.SetComn(name, value) writes one
'   Nea.CallComn("NEA_MdbConnection", "N_EntryDB;pwd=password", 0, "")
'   Nea.LogOn("H0000131011")             ' Start, then NEAG99's OK; handler gets NEAG00 while it is shown
'   Nea.CloseMain(main)                  ' NEAG00's ファイル→閉じる, answering Yes
'   Nea.Sql("N_EntryDB", "SELECT COUNT(*) FROM N9001_KYUFUTBL")   ' a value read straight from a DB file
' The run folder (Nea.Dir) is where NEA01.exe sits: its ini files, the DSNs' .mdb files (scripts/setup.sh)
' and pristine\ (copies of the .mdb files made by run.sh after setup) are there.
Imports System.IO
Imports System.Reflection

Public NotInheritable Class Nea
    Public Const Insurer As String = "H0000131011"
    Public Const Welfare As String = "F0000131029"

    Public Shared ReadOnly Asm As Assembly = Assembly.Load("NEA01")
    Private Shared ReadOnly ComnType As Type = Asm.GetType("NEA01.NEA_Comn")

    ''' <summary>NEA01.exe's folder: My.Application.Info.DirectoryPath under xunit.console -noshadow.</summary>
    Public Shared ReadOnly Property Dir As String
        Get
            Return Path.GetDirectoryName(Asm.Location)
        End Get
    End Property

    Public Shared Function Form(name As String) As Form
        Dim forms = Ui.Value(Asm.GetType("NEA01.My.MyProject"), "Forms")
        Return DirectCast(Ui.Value(forms, name), Form)
    End Function

    Public Shared Function Comn(name As String) As Object
        Return Ui.Value(ComnType, name)
    End Function

    Public Shared Sub SetComn(name As String, value As Object)
        Ui.SetValue(ComnType, name, value)
    End Sub

    ''' <summary>Calls a NEA_Comn function; ByRef arguments come back in args.</summary>
    Public Shared Function CallComn(name As String, ParamArray args As Object()) As Object
        Dim m = ComnType.GetMethods(BindingFlags.Public Or BindingFlags.NonPublic Or BindingFlags.Static).
            First(Function(x) x.Name = name AndAlso x.GetParameters().Length = args.Length)
        Return m.Invoke(Nothing, args)
    End Function

    ''' <summary>Calls NEA_Comn's function(..., ByRef code, ByRef msg) and fails the test as Main would end.</summary>
    Public Shared Sub Must(name As String, ParamArray args As Object())
        Dim all = args.Concat({CObj(0), CObj("")}).ToArray()
        If Not CBool(CallComn(name, all)) Then
            Throw New Exception(name & " failed: Code=" & CStr(all(all.Length - 2)) & " Reason=" & CStr(all(all.Length - 1)))
        End If
    End Sub

    ''' <summary>Disposes every form, closes the program's connections, resets its globals and puts back the
    ''' pristine DBs: each test starts as a new run of NEA01 on fresh databases.</summary>
    Public Shared Sub ResetDb()
        For Each f In Application.OpenForms.Cast(Of Form)().ToArray()
            f.Dispose()
        Next
        ' Default instances closed but not disposed (NEAGWT closes itself, a modal form hides) start anew.
        Dim forms = Ui.Value(Asm.GetType("NEA01.My.MyProject"), "Forms")
        For Each fld In forms.GetType().GetFields(BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.NonPublic)
            Dim f = TryCast(fld.GetValue(forms), Form)
            If f Is Nothing Then Continue For
            f.Dispose()
            fld.SetValue(forms, Nothing)
        Next
        For Each cn In {"g_objADOCn", "g_objADOCn_HCAD", "g_objADOCn_HCAJ"}
            Dim c = Comn(cn)
            If c IsNot Nothing AndAlso c.State = ADODB.ObjectStateEnum.adStateOpen Then c.Close()
            SetComn(cn, Nothing)
        Next
        ' The modules' globals start as in a new process: defaults, then their declared initial values.
        For Each m In Asm.GetTypes().Where(Function(t) t.IsDefined(GetType(Microsoft.VisualBasic.CompilerServices.StandardModuleAttribute), False))
            For Each fld In m.GetFields(BindingFlags.Static Or BindingFlags.Public Or BindingFlags.NonPublic)
                If fld.IsLiteral OrElse fld.IsInitOnly Then Continue For
                fld.SetValue(Nothing, If(fld.FieldType.IsValueType, Activator.CreateInstance(fld.FieldType), Nothing))
            Next
            If m.TypeInitializer IsNot Nothing Then m.TypeInitializer.Invoke(Nothing, Nothing)
        Next
        Dim pristine = Path.Combine(Dir, "pristine")
        If Not Directory.Exists(pristine) Then
            Throw New InvalidOperationException(pristine & " is missing: run the tests with tests/NEA01.Tests/run.sh")
        End If
        For Each f In Directory.GetFiles(Dir, "N_EntryDB_Befor_*.mdb")
            File.Delete(f)
        Next
        For Each f In Directory.GetFiles(pristine, "*.mdb")
            File.Copy(f, Path.Combine(Dir, Path.GetFileName(f)), True)
        Next
    End Sub

    ''' <summary>Fresh DBs, then Sub Main's steps (NEA_Comn.MainAndDatabase.vb) up to NEAG99, each failing the test
    ''' where Main would show its message and End. NEAGWT (the version check) is shown as Main shows it.</summary>
    Public Shared Sub Start()
        ResetDb()
        Must("NEAP01_ReadIni", Dir & "\N_Denso.ini")
        Must("NEAP01_ReadIni", Dir & "\N_Entry.ini")
        Must("NEAP01_PrintWorkFolderCheck")
        Must("NEA_MdbConnection", "N_DensoDB;pwd=password")
        Must("NEAP01_N2010_UserID_Get")
        Form("NEAGWT").ShowDialog()
        SetComn("g_objADOCn", Nothing)
        Must("NEA_MdbConnection", "N_EntryDB;pwd=password")
    End Sub

    ''' <summary>Start, then log on as user through NEAG99 as Main shows it; onMain gets NEAG00 while it is
    ''' shown (close it there: Ui.Answer(DialogResult.Yes) then f.Close()); beforeOk gets NEAG99 before OK.</summary>
    Public Shared Sub LogOn(user As String, onMain As Action(Of Form), Optional beforeOk As Action(Of Form) = Nothing)
        Start()
        Ui.OnShown("NEAG99", Sub(f)
                                 Ui.Ctl(f, "cobUserId").Text = user
                                 If beforeOk IsNot Nothing Then beforeOk(f)
                                 Ui.Click(f, "cmdOk")
                             End Sub)
        Ui.OnShown("NEAG00", onMain)
        Form("NEAG99").ShowDialog()
        Form("NEAG99").Dispose()
    End Sub

    ''' <summary>Closes NEAG00 as its user would: ファイル→閉じる, answering Yes to its question.</summary>
    Public Shared Sub CloseMain(main As Form)
        Ui.Answer(DialogResult.Yes)
        Ui.Click(main, "mnuFileClose")
    End Sub

    ''' <summary>Runs action with a text replaced in one of the program's files (ASCII text), then puts it back.</summary>
    Public Shared Sub WithFileEdited(name As String, find As String, replacement As String, action As Action)
        Dim target = Path.Combine(Dir, name)
        Dim saved = File.ReadAllBytes(target)
        Dim latin1 = Text.Encoding.GetEncoding(28591)
        Dim edited = latin1.GetString(saved).Replace(find, replacement)
        If edited = latin1.GetString(saved) Then Throw New ArgumentException(name & " has no " & find)
        File.WriteAllBytes(target, latin1.GetBytes(edited))
        Try
            action()
        Finally
            File.WriteAllBytes(target, saved)
        End Try
    End Sub

    ''' <summary>First column of the first row of a query on DSN's file, read with sqlite3.</summary>
    Public Shared Function Sql(dsn As String, query As String) As String
        Dim psi As New ProcessStartInfo("sqlite3", """" & Path.Combine(Dir, dsn & ".mdb") & """ """ & query.Replace("""", "\""") & """")
        psi.UseShellExecute = False
        psi.RedirectStandardOutput = True
        psi.StandardOutputEncoding = Text.Encoding.UTF8
        Using p = Process.Start(psi)
            Dim s = p.StandardOutput.ReadToEnd()
            p.WaitForExit()
            Return s.Split({vbLf}, StringSplitOptions.None)(0).TrimEnd(vbCr(0))
        End Using
    End Function
End Class
