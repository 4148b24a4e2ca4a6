' Stand-in for DAO.DBEngine (Microsoft DAO object library): CompactDatabase writes a compacted copy
' of the database file. The databases here are SQLite files, so the copy is made with SQLite's
' VACUUM INTO; like DAO, it fails when the destination file already exists.
Imports System.Runtime.InteropServices

Public Class DBEngine

    Private Const SQLITE_OK As Integer = 0
    Private Const SQLITE_DONE As Integer = 101
    Private Const SQLITE_OPEN_READONLY As Integer = 1
    Private Shared ReadOnly SQLITE_TRANSIENT As New IntPtr(-1)

    <DllImport("libsqlite3.so.0", CallingConvention:=CallingConvention.Cdecl)>
    Private Shared Function sqlite3_open_v2(ByVal filename As Byte(), ByRef db As IntPtr, ByVal flags As Integer, ByVal vfs As IntPtr) As Integer
    End Function
    <DllImport("libsqlite3.so.0", CallingConvention:=CallingConvention.Cdecl)>
    Private Shared Function sqlite3_close(ByVal db As IntPtr) As Integer
    End Function
    <DllImport("libsqlite3.so.0", CallingConvention:=CallingConvention.Cdecl)>
    Private Shared Function sqlite3_prepare_v2(ByVal db As IntPtr, ByVal sql As Byte(), ByVal nByte As Integer, ByRef stmt As IntPtr, ByVal tail As IntPtr) As Integer
    End Function
    <DllImport("libsqlite3.so.0", CallingConvention:=CallingConvention.Cdecl)>
    Private Shared Function sqlite3_bind_text(ByVal stmt As IntPtr, ByVal index As Integer, ByVal text As Byte(), ByVal n As Integer, ByVal destructor As IntPtr) As Integer
    End Function
    <DllImport("libsqlite3.so.0", CallingConvention:=CallingConvention.Cdecl)>
    Private Shared Function sqlite3_step(ByVal stmt As IntPtr) As Integer
    End Function
    <DllImport("libsqlite3.so.0", CallingConvention:=CallingConvention.Cdecl)>
    Private Shared Function sqlite3_finalize(ByVal stmt As IntPtr) As Integer
    End Function
    <DllImport("libsqlite3.so.0", CallingConvention:=CallingConvention.Cdecl)>
    Private Shared Function sqlite3_errmsg(ByVal db As IntPtr) As IntPtr
    End Function

    ' DstLocale, Options and SrcLocale (";pwd=..." for the source) do not apply to a SQLite file.
    Public Sub CompactDatabase(SrcName As String, DstName As String, Optional DstLocale As Object = Nothing, Optional Options As Object = Nothing, Optional SrcLocale As Object = Nothing)
        Dim src As String = LocalPath(SrcName)
        Dim dst As String = LocalPath(DstName)
        ' These checks throw .NET IO exceptions; DAO used through COM interop reports its errors
        ' as COMException instead.
        If Not System.IO.File.Exists(src) Then Throw New System.IO.FileNotFoundException("Could not find file '" & SrcName & "'.", SrcName)
        If System.IO.File.Exists(dst) Then Throw New System.IO.IOException("Database '" & DstName & "' already exists.")
        Dim db As IntPtr = IntPtr.Zero
        Dim stmt As IntPtr = IntPtr.Zero
        Try
            If sqlite3_open_v2(Utf8(src), db, SQLITE_OPEN_READONLY, IntPtr.Zero) <> SQLITE_OK Then Fail(db)
            If sqlite3_prepare_v2(db, Utf8("VACUUM INTO ?"), -1, stmt, IntPtr.Zero) <> SQLITE_OK Then Fail(db)
            Dim d As Byte() = Utf8(dst)
            If sqlite3_bind_text(stmt, 1, d, d.Length - 1, SQLITE_TRANSIENT) <> SQLITE_OK Then Fail(db)
            If sqlite3_step(stmt) <> SQLITE_DONE Then Fail(db)
        Finally
            If stmt <> IntPtr.Zero Then sqlite3_finalize(stmt)
            If db <> IntPtr.Zero Then sqlite3_close(db)
        End Try
    End Sub

    ' The callers build Windows paths with "\"; on Linux the separator is "/".
    Private Shared Function LocalPath(ByVal path As String) As String
        If System.IO.Path.DirectorySeparatorChar = "/"c Then Return path.Replace("\"c, "/"c)
        Return path
    End Function

    Private Shared Function Utf8(ByVal s As String) As Byte()
        Return System.Text.Encoding.UTF8.GetBytes(s & ChrW(0))
    End Function

    Private Shared Sub Fail(ByVal db As IntPtr)
        Dim msg As String = If(db = IntPtr.Zero, "out of memory", Marshal.PtrToStringAnsi(sqlite3_errmsg(db)))
        Throw New InvalidOperationException("CompactDatabase: " & msg)
    End Sub

End Class
