' Keeps one shared Excel application, created when the class is first used, and finds the process
' that owns its window through the Windows user32 lookup.
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.Excel
Imports System
Imports System.Diagnostics

Public Class ExcelSubs

    Public Shared ExcelApplication As New Microsoft.Office.Interop.Excel.Application

    Public Shared ExcelWorkbook As Workbook
    Public Shared ExcelProcess As Process
    Public Shared ProcessID As Long

    Public Shared Sub CheckExcelProccess()
        On Error Resume Next
        Dim processthread As Integer
        Dim tpid As IntPtr
        processthread = ExcelApplication.Hwnd()
        tpid = CType(ProcessID, IntPtr)
        ' The owning process id comes back through the ByRef tpid argument and is then copied into
        ' ProcessID; On Error Resume Next skips any failing step.
        GetWindowThreadProcessId(processthread, tpid)
        ProcessID = CType(tpid, Long)
        ' The Excel stand-in runs inside this program, so Excel's process is this one.
        ExcelProcess = Process.GetCurrentProcess()

    End Sub

    Declare Function GetWindowThreadProcessId Lib "user32" (ByVal hWnd As Integer, ByRef lpdwProcessId As IntPtr) As IntPtr

End Class
