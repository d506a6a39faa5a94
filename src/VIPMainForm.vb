Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing
Imports System.Math
Imports system.io
Imports System.Runtime.InteropServices

Partial Public Class VIPMainForm
    Inherits System.Windows.Forms.Form

    Public fsc As VIPSplitContainer
    ''' <summary>
    ''' As fields, these flags start False and DoubleSlashPos starts at 0 until code assigns them.
    ''' </summary>
    Public SaveAsClicked As Boolean
    Public FileSaveError As Boolean
    Public FileOpenError As Boolean
    Public ReturnFromDataChange As Boolean
    Public NoDraw As Boolean
    Public UserClick As Boolean
    Public NoTitle As Boolean
    Public DoubleSlashPos As Integer

    Dim CurCol As Integer
    Dim CurRow As Integer

    Dim PmouseDown As Boolean
    Dim XMouse0 As Single
    Dim YMouse0 As Single
    Dim XMd As Single
    Dim YMd As Single
    Dim X2 As Single
    Dim Y2 As Single
    Dim x As Single
    Dim y As Single

    Public prCount As Integer
    Public msg As String
    Public style As String
    Public response As String

    Public Draw As WelsalioDrawLine
    Public DrawOptimalDisplay As WelsalioDrawLine

    Private formLoading As Boolean
    Private firstSoft As Boolean
    Private DataRowModified As Boolean
    Private TableSqueezed As Boolean
    ''' <summary>
    ''' dt stays Nothing until it is assigned, so reading its members earlier throws a
    ''' NullReferenceException.
    ''' </summary>
    Private dt As DataTable
    Private P As Point
    Private MySize As Size

    ''' <summary>
    ''' These controls are declared WithEvents so Handles clauses can bind to them. Assigning a new
    ''' control to one of these fields moves those handlers from the old instance to the new one.
    ''' </summary>
    Friend WithEvents ProjectTitleText As System.Windows.Forms.TextBox
    Friend WithEvents LabelProjectTitleCaption As System.Windows.Forms.Label
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents labelUnderRALBEVOBanner As System.Windows.Forms.Label
    Friend WithEvents TimerSoftModule As System.Windows.Forms.Timer
    Friend WithEvents toolTipMain As System.Windows.Forms.ToolTip
    Friend WithEvents groupOptimizationDetails As System.Windows.Forms.GroupBox
    Friend WithEvents PictureBoxBanner As System.Windows.Forms.PictureBox
    Friend WithEvents textEnclosingAR As System.Windows.Forms.Label
    Friend WithEvents textEnclosingWidth As System.Windows.Forms.Label
    Friend WithEvents textEnclosingLength As System.Windows.Forms.Label
    Friend WithEvents textEnclosingArea As System.Windows.Forms.Label
    Friend WithEvents textOptimizedCost As System.Windows.Forms.Label
    Friend WithEvents labelEnclosingAR As System.Windows.Forms.Label
    Friend WithEvents labelEnclosingWidth As System.Windows.Forms.Label
    Friend WithEvents labelEnclosingLength As System.Windows.Forms.Label

    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' The empty body never runs; calls go to RALBEVOfort in VIP10.DLL. The DLL is only looked up
    ''' on the first call, so a missing file shows up then as a DllNotFoundException, not when the
    ''' form loads. With CharSet.Ansi each Char in MyArray is converted to one ANSI byte, so in a
    ''' single-byte code page 80 Chars reach the native side as 80 bytes. ExactSpelling stops the
    ''' runtime from also trying a RALBEVOfortA name. SetLastError lets Marshal.GetLastWin32Error
    ''' read the native error code right after the call, before any other interop call overwrites
    ''' it.
    ''' </summary>
    <System.Runtime.InteropServices.DllImport("VIP10.DLL", EntryPoint:="RALBEVOfort", ExactSpelling:=True, CharSet:=CharSet.Ansi, SetLastError:=True)> _
    Public Shared Sub RALBEVOfort(ByVal MyArray() As Char)
    End Sub

End Class
