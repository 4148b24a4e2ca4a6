Option Strict Off
Option Explicit On

Imports System.Runtime.InteropServices

''' <summary>
''' Declares unmanaged entry points for report printing: ReportPrint in ReportPrinter.dll takes XML
''' and CSV paths marshaled as ANSI strings, a print mode and printer name, and reports failure
''' through a by-reference error code and a StringBuilder message, while GetProfileString reads
''' profile settings; the two delegates define callback shapes for numeric progress and thread
''' status.
''' </summary>
Public Delegate Sub ProgressStepDelegate(ByVal value As Integer, ByVal minimum As Integer, ByVal maximum As Integer)

''' <summary>
''' Callback shape carrying only a ProgressThreadStatus value, separate from the value, minimum and
''' maximum shape above.
''' </summary>
Public Delegate Sub ProgressThreadDelegate(ByVal status As ProgressThreadStatus)


''' <summary>
''' Holds only Declare statements, so each call goes straight into unmanaged code; the
''' StringBuilder's capacity limits how much error text the DLL can return.
''' </summary>
Module Report_Print
    '------------------------------------------------------------------------------
    '	帳票印刷用
    '	帳票印刷モジュール
    '------------------------------------------------------------------------------
    '

    Declare Function ReportPrint Lib "ReportPrinter.dll" (<MarshalAs(UnmanagedType.LPStr)> ByVal XMLFile As String, <MarshalAs(UnmanagedType.LPStr)> ByVal CsvFile As String, ByVal PrintMode As Integer, ByVal PrintName As String, ByRef ErrCode As Integer, ByVal ErrMassage As System.Text.StringBuilder) As Integer
    ''' <summary>
    ''' The ANSI entry point writes up to nSize characters into lpReturnedString and returns the
    ''' count copied.
    ''' </summary>
    Declare Function GetProfileString Lib "kernel32" Alias "GetProfileStringA" (ByVal lpAppName As String, ByVal lpKeyName As String, ByVal lpDefault As String, ByVal lpReturnedString As String, ByVal nSize As Integer) As Integer

End Module
