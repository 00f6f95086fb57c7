' Holds Form1's Win32 declarations and form-level fields: a device context from GetDC is a BitBlt
' source or target and must be returned with ReleaseDC, while GetWindowThreadProcessId yields
' thread ids for AttachThreadInput.
Imports System.Drawing.Imaging
Imports System.Drawing.Drawing2D
Imports Microsoft.Win32
Imports System.Threading
Imports System.Net.Sockets
Imports System.Runtime.InteropServices

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Raster code that makes BitBlt copy source pixels unchanged.
    ''' </summary>
    Const SRCCOPY As Integer = &HCC0020
    Private filename As Integer
    Private nokori As Integer
    Private nokorikekka As Integer

    <DllImport("user32.dll", EntryPoint:="GetDC")> _
    Private Shared Function GetDC(ByVal hwnd As IntPtr) As IntPtr
    End Function
    <DllImport("gdi32.dll", EntryPoint:="BitBlt")> _
    Private Shared Function BitBlt(ByVal hDestDC As IntPtr, ByVal x As Int32, ByVal y As Int32, ByVal nWidth As Int32, ByVal nHeight As Int32, ByVal hSrcDC As IntPtr, ByVal xSrc As Int32, ByVal ySrc As Int32, ByVal dwRop As Int32) As Int32
    End Function
    ''' <summary>
    ''' Every handle from GetDC must be released here with the same window handle.
    ''' </summary>
    <DllImport("user32.dll", EntryPoint:="ReleaseDC")> _
    Private Shared Function ReleaseDC(ByVal hwnd As IntPtr, ByVal hdc As IntPtr) As IntPtr
    End Function
    ''' <summary>
    ''' Blocks the calling thread, so calling it on the UI thread freezes the form.
    ''' </summary>
    Public Declare Sub Sleep Lib "KERNEL32" (ByVal dwMilliseconds As Integer)
    ''' <summary>
    ''' Returns the window's thread id and writes its process id into lpdwProcessId.
    ''' </summary>
    <DllImport("user32.dll", EntryPoint:="GetWindowThreadProcessId")> _
    Private Shared Function GetWindowThreadProcessId(ByVal hwnd As IntPtr, ByRef lpdwProcessId As Integer) As Integer
    End Function
    ''' <summary>
    ''' Passing False undoes a previous attach.
    ''' </summary>
    <DllImport("user32.dll", EntryPoint:="AttachThreadInput")> _
    Private Shared Function AttachThreadInput(ByVal idAttach As Integer, ByVal idAttachTo As Integer, ByVal fAttach As Boolean) As Boolean
    End Function


    'ショートカットキー用
    Dim mousePoint As Point
    ''' <summary>
    ''' Having no As clause, this field and the next are typed Object.
    ''' </summary>
    Dim transedflg
    Dim companionsRaised

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

End Class
