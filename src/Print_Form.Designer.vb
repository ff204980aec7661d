<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Print_Form
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Xpos_TextBox = New System.Windows.Forms.TextBox()
        Me.PrinterName_TextBox = New System.Windows.Forms.TextBox()
        Me.Ypos_TextBox = New System.Windows.Forms.TextBox()
        Me.S_TextBox = New System.Windows.Forms.TextBox()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PictureBox1
        '
        Me.PictureBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.PictureBox1.Location = New System.Drawing.Point(12, 41)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(385, 385)
        Me.PictureBox1.TabIndex = 9
        Me.PictureBox1.TabStop = False
        '
        'Xpos_TextBox
        '
        Me.Xpos_TextBox.Location = New System.Drawing.Point(152, 12)
        Me.Xpos_TextBox.Name = "Xpos_TextBox"
        Me.Xpos_TextBox.Size = New System.Drawing.Size(66, 19)
        Me.Xpos_TextBox.TabIndex = 17
        '
        'PrinterName_TextBox
        '
        Me.PrinterName_TextBox.Location = New System.Drawing.Point(12, 12)
        Me.PrinterName_TextBox.Name = "PrinterName_TextBox"
        Me.PrinterName_TextBox.Size = New System.Drawing.Size(69, 19)
        Me.PrinterName_TextBox.TabIndex = 19
        Me.PrinterName_TextBox.Text = "NII Printer_DS"
        '
        'Ypos_TextBox
        '
        Me.Ypos_TextBox.Location = New System.Drawing.Point(224, 12)
        Me.Ypos_TextBox.Name = "Ypos_TextBox"
        Me.Ypos_TextBox.Size = New System.Drawing.Size(58, 19)
        Me.Ypos_TextBox.TabIndex = 21
        '
        'S_TextBox
        '
        Me.S_TextBox.Location = New System.Drawing.Point(88, 12)
        Me.S_TextBox.Name = "S_TextBox"
        Me.S_TextBox.Size = New System.Drawing.Size(58, 19)
        Me.S_TextBox.TabIndex = 22
        '
        'Timer1
        '
        Me.Timer1.Interval = 10
        '
        'Print_Form
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(406, 435)
        Me.Controls.Add(Me.S_TextBox)
        Me.Controls.Add(Me.Ypos_TextBox)
        Me.Controls.Add(Me.PrinterName_TextBox)
        Me.Controls.Add(Me.Xpos_TextBox)
        Me.Controls.Add(Me.PictureBox1)
        Me.Name = "Print_Form"
        Me.Text = "Print"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents Xpos_TextBox As TextBox
    Friend WithEvents PrinterName_TextBox As TextBox
    Friend WithEvents Ypos_TextBox As TextBox
    Friend WithEvents S_TextBox As TextBox
    Friend WithEvents Timer1 As Timer
End Class
