' Holds the form's shared state as instance fields: fixed-size position and value arrays,
' preallocated bitmaps and tables of scale factors, all created when the form is constructed; the
' constructor then builds the designer controls, and Dispose releases the component container
' before the base form.
Partial Public Class Pistol_Target
    Inherits System.Windows.Forms.Form

    'Windows フォーム デザイナーで必要です。

    Dim Xpos_T(100) As Integer
    ''' <summary>
    ''' A VB array declared with (100) has 101 elements, indices 0 to 100, and this bound is shared
    ''' with Xpos_T and Toku_T.
    ''' </summary>
    Dim Ypos_T(100) As Integer
    Dim Toku_T(100) As Double
    Dim nii As New NiiPrinterCLib.NIIClassLib
    Dim X点 As Decimal = 10.4

    Dim GMAG As Double = 2.94
    Dim GMAG6 As Double = 2.84
    Dim GMAG2 As Double = 2.84
    Dim GMAGx2 As Double = 5.68
    ''' <summary>
    ''' GMAGx1 and GMAGx2B each hold 11 entries, so their valid indices are 0 to 10.
    ''' </summary>
    Dim GMAGx1() As Double = {2.91, 2.89, 2.88, 2.87, 2.86, 2.84, 2.84, 2.85, 2.85, 2.87, 2.87}
    Dim GMAGx2B() As Double = {5.8, 5.8, 5.8, 5.8, 5.8, 5.9, 6, 6.1, 6.2, 7.6, 7}
    Dim Flag As Boolean = False

    Dim data1(100) As data
    Dim data2(100) As data

    Dim Mato10_1 As New Bitmap(500, 500)
    Dim Mato10_1_S As New Bitmap(500, 500)
    Dim Mato10_6 As New Bitmap(500, 500)
    Dim Mato10_9 As New Bitmap(500, 500)

    Dim R_Mato10_1 As New Bitmap(500, 500)
    Dim R_Mato10_1_S As New Bitmap(500, 500)
    Dim R_Mato10_6 As New Bitmap(500, 500)
    Dim R_Mato10_9 As New Bitmap(500, 500)

    ''' <summary>
    ''' The graph bitmaps are 495 wide and 500 high.
    ''' </summary>
    Dim Graph3 As New Bitmap(495, 500)
    Dim Graph2 As New Bitmap(495, 500)
    Dim Graph1 As New Bitmap(495, 500)

    Dim 矢印０ As New Bitmap(42, 24)
    Dim 矢印１ As New Bitmap(42, 24)
    Dim 矢印２ As New Bitmap(42, 24)
    Dim 矢印３ As New Bitmap(42, 24)
    Dim 矢印４ As New Bitmap(42, 24)
    Dim 矢印５ As New Bitmap(42, 24)
    Dim 矢印６ As New Bitmap(42, 24)
    Dim 矢印７ As New Bitmap(42, 24)
    Dim 矢印８ As New Bitmap(42, 24)
    Dim 矢印９ As New Bitmap(42, 24)
    Dim 矢印１０ As New Bitmap(42, 24)
    Dim 矢印１１ As New Bitmap(42, 24)
    Dim 矢印１２ As New Bitmap(42, 24)

    Public Sub New()
        InitializeComponent()
    End Sub

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' components is Nothing when the designer created no container, so the check prevents
            ' a null call.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Inside Finally, the base form is disposed even if components.Dispose throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
