' Declares part of a Windows form: its check box, label and combo box controls, a native PlaySound
' import, and private state fields. With Option Strict Off, code in this file may convert between
' types implicitly and call members late-bound.
Option Strict Off

Imports System.Drawing.Drawing2D
Imports System.IO.StringReader
Imports System.IO.StreamReader
Imports System.IO.StreamWriter
Imports System.Runtime.InteropServices
Imports System.Drawing.Printing
Imports System.ComponentModel
Imports NiiPrinterCLib

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Pistol_Target
    Inherits System.Windows.Forms.Form

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets handlers in this class attach to these controls through Handles clauses.
    ''' </summary>
    Friend WithEvents 自動再生_CheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents 表示時間_ComboBox2 As System.Windows.Forms.ComboBox
    Friend WithEvents ライフル_CheckBox As System.Windows.Forms.CheckBox

    Private Rxd_flag As Integer
    Private Rxd_data As String
    Private Pos_Cnt As Integer
    Private idx_w As Integer
    Private idx_r As Integer
    Private idx_cnt As Integer
    Private 弾数 As Integer
    Private 試射弾数 As Integer
    Private 本射_flag As Boolean
    Private 開始_flag As Boolean
    Private 軌跡_cnt As Integer
    Private 水平グラフ_flag As Boolean
    Private 垂直グラフ_flag As Boolean
    Private Trigger_flag As Boolean
    Private Trigger_timer As Integer
    Private 拡大_flag As Integer
    Private 競技名 As Integer
    Private UserDIR As String
    Private Rxd2_data As String
    Private Print_flag As Integer
    Private Printer_flag As Boolean
    Private PrintingText1 As String
    Private PrintFont1 As System.Drawing.Font
    Private 弾数_Button_flag As Integer
    Private 本射標的_flag As Boolean
    Private 自動再生_timer As Integer
    Private 自動再生_flag As Integer
    ''' <summary>
    ''' These are held as Double, not as the Integer of control bounds, so arithmetic on them stays
    ''' floating point until converted back.
    ''' </summary>
    Private PictureBox1_H As Double
    Private PictureBox1_W As Double
    Private PictureBox1_X As Double
    Private PictureBox1_Y As Double
    Private PictureBox2_H As Double
    Private PictureBox2_W As Double
    Private PictureBox2_X As Double
    Private PictureBox2_Y As Double
    Private PictureBox3_H As Double
    Private PictureBox3_W As Double
    Private PictureBox3_X As Double
    Private PictureBox3_Y As Double

#Region "WAV API"
    ''' <summary>
    ''' CharSet.Auto binds to the Unicode PlaySound entry on current Windows. The sound argument is
    ''' an IntPtr, so callers pass a pointer, not a string.
    ''' </summary>
    <DllImport("winmm.dll", EntryPoint:="PlaySound", CharSet:=CharSet.Auto)> _
    Private Shared Function PlaySound(ByVal pszSound As IntPtr, ByVal hmod As IntPtr, ByVal fdwSound As PlaySoundFlags) As Boolean
    End Function
#End Region


#Region "宣言　変数"
    ''' <summary>
    ''' A GCHandle is a structure that starts unallocated, and calling Free on it then throws, so
    ''' check IsAllocated first.
    ''' </summary>
    Private gcHandle As GCHandle
    Private waveBuffer() As Byte

    Private printingText As String
    Private printingPosition As Integer
    ''' <summary>
    ''' Fonts hold native resources and need Dispose when replaced.
    ''' </summary>
    Private printFont As System.Drawing.Font

#End Region
End Class
