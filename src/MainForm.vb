' Declares the main form's fields: a screen capture service reference, integer counters, a Boolean
' flag, a stored mouse position, and three menu items whose events can be handled.
Imports System.Drawing
Imports System.Runtime.InteropServices
Imports System.Drawing.Imaging
Imports System.Net.NetworkInformation
Imports System.Threading


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Declared without an initializer, so it holds Nothing until assigned.
    ''' </summary>
    Private _captureService As ScreenCaptureService

    ''' <summary>
    ''' Class-level Dim makes these Private fields, each starting at zero.
    ''' </summary>
    Dim filename As Integer
    Dim nokori As Integer
    Dim nokorikekka As Integer

    Private _inTimer2 As Boolean

    Dim mousePoint As System.Drawing.Point
    Dim WS_EX_TRANSPARENT As Integer

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods bind to these items' events through Handles clauses.
    ''' </summary>
    Friend WithEvents solsaviaクラウドのサイトへアクセスToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents 窓フォトとsolsaviaクラウドでできることToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents solsaviaクラウドアカウント作成NToolStripMenuItem As ToolStripMenuItem

End Class
