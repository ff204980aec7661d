' Plays a WAV resource through the PlaySound function from a pinned in-memory copy, and holds the
' form's startup, shutdown, printing, file save/load and review handlers. Load resets the shot
' records to the 9999 sentinel, fills the serial-port and printer lists, restores saved settings
' and draws the target and graph; FormClosed writes the settings back. Save and load share one
' text format: 書き込みファイル作成 builds it into 書き込み_TextBox and 読み込みファイル作成 parses it back from
' 読み込み_TextBox. 拡大_flag, 開始_flag, 本射_flag and 弾数_Button_flag are shared state that decide which
' redraw routine the zoom keys and shot buttons call.
Imports System.Text
Imports System.Drawing.Printing
Imports System.IO
Imports System.IO.Ports
Imports Microsoft.VisualBasic.PowerPacks
Imports System.Media     '右クリックのプロジェクトのプロパティで「.NET Framework」タブの「.NET Framework で必要なバージョン」を「.NET Framework 3.0」にしておく必要あり
Imports System.Runtime.InteropServices

Partial Public Class Pistol_Target
    Inherits System.Windows.Forms.Form

    ''-------------------------------------------------------------------------
    '' WAVファイルを再生する
    ''-------------------------------------------------------------------------
    Public Sub PlayWaveSound(ByVal strm As Stream)
        ' Any earlier sound is purged and its pinned handle freed first, so each call owns one
        ' buffer and one handle and the old handle is not left allocated.
        If waveBuffer IsNot Nothing Then
            StopWaveSound()
        End If

        '----------------------------------------------------------------------
        '' strm から読み込む
        '----------------------------------------------------------------------
        waveBuffer = New Byte(strm.Length - 1) {}
        ' The whole stream is copied into waveBuffer and then pinned, because asynchronous
        ' in-memory playback keeps reading that memory after PlaySound returns, so the garbage
        ' collector must not move it until StopWaveSound frees the handle.
        strm.Read(waveBuffer, 0, waveBuffer.Length)

        '----------------------------------------------------------------------
        '' waveBuffer が移動しないようにする
        '----------------------------------------------------------------------
        gcHandle = GCHandle.Alloc(waveBuffer, GCHandleType.Pinned)

        '----------------------------------------------------------------------
        '' PlaySound で再生する
        '----------------------------------------------------------------------
        PlaySound(gcHandle.AddrOfPinnedObject(), _
                  IntPtr.Zero, _
                  PlaySoundFlags.SND_MEMORY Or PlaySoundFlags.SND_ASYNC)
    End Sub


    ''-------------------------------------------------------------------------
    '' 再生している wav ファイルを止める
    ''-------------------------------------------------------------------------
    Public Sub StopWaveSound()
        ' With no buffer there is no pinned handle, so returning here keeps a repeated call from
        ' freeing a handle twice.
        If waveBuffer Is Nothing Then
            Exit Sub
        End If

        ' Playback is purged before the handle is freed, so the sound is no longer reading the
        ' memory when it becomes movable again.
        PlaySound(IntPtr.Zero, _
                  IntPtr.Zero, _
                  PlaySoundFlags.SND_PURGE)

        gcHandle.Free()
        waveBuffer = Nothing
    End Sub

    ''-------------------------------------------------------------------------
    '' Resources にあるファイルを再生する
    ''-------------------------------------------------------------------------
    Private Sub playsound2()
        ' PlayWaveSound copies the resource bytes into its own buffer, so the stream can be closed
        ' right after the call while the sound keeps playing.
        Dim strm As Stream = My.Resources.gun_001
        PlayWaveSound(strm)
        strm.Close()
    End Sub
    ''' <summary>
    ''' Runs when the form loads: it records layout ratios, resets all shot data, fills the port and
    ''' printer lists, restores saved settings, draws the target and graph and prepares the log
    ''' folder. The order matters because the target images are chosen only after 拡大_flag and 競技名
    ''' have been read from settings.
    ''' </summary>
    Private Sub Pistol_Target_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Dim VersionNo As String
        Dim myAssembly As System.Reflection.Assembly
        Dim myVersion As System.Version
        Dim i, index As Integer

        ' Sizes and positions are kept as ratios of the client area, for example a box 400 pixels
        ' wide in an 800-pixel client gives 0.5, so they can be reapplied at another form size.
        PictureBox1_H = (PictureBox1.Size.Height) / ClientSize.Height
        PictureBox1_W = (PictureBox1.Size.Width) / ClientSize.Width
        PictureBox1_X = (PictureBox1.Location.X) / ClientSize.Width
        PictureBox1_Y = (PictureBox1.Location.Y) / ClientSize.Height

        PictureBox2_H = (PictureBox2.Size.Height) / ClientSize.Height
        PictureBox2_W = (PictureBox2.Size.Width) / ClientSize.Width
        PictureBox2_X = (PictureBox2.Location.X) / ClientSize.Width
        PictureBox2_Y = (PictureBox2.Location.Y) / ClientSize.Height

        PictureBox3_H = (PictureBox3.Size.Height) / ClientSize.Height
        PictureBox3_W = (PictureBox3.Size.Width) / ClientSize.Width
        PictureBox3_X = (PictureBox3.Location.X) / ClientSize.Width
        PictureBox3_Y = (PictureBox3.Location.Y) / ClientSize.Height


        Flag = True
        Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle

        'アプリケーション設定の呼び出し
        My.Settings.Reload()


        idx_w = 0
        idx_r = 0
        idx_cnt = 0

        弾数 = 1
        試射弾数 = 1

        開始_flag = False

        本射_flag = False

        本射標的_flag = False

        水平グラフ_flag = True

        垂直グラフ_flag = True

        Trigger_flag = False
        Trigger_timer = 0

        拡大_flag = 0

        自動再生_timer = 0
        '========================================================================================================
        '       初期設定
        '========================================================================================================
        水平_Button.BackColor = Color.Red
        垂直_Button.BackColor = Color.Blue
        水平_Button.ForeColor = Color.White
        垂直_Button.ForeColor = Color.White

        拡大_Button.BackColor = Color.LightGray
        縮小_Button.BackColor = Color.Orange

        'KotoData クリア
        For index = 0 To data1.Length - 1
            ' 9999 marks a position with no shot recorded. Both arrays are indexed up to
            ' data1.Length - 1, so data2 must be at least as long as data1.
            data1(index).Initialize()
            data1(index).Tokuten = 0
            data1(index).Xpos = 9999
            data1(index).Ypos = 9999
            data1(index).Hokou = 0

            data2(index).Initialize()
            data2(index).Tokuten = 0
            data2(index).Xpos = 9999
            data2(index).Ypos = 9999
            data2(index).Hokou = 0

            ' Clears all 100 trajectory slots, while save and load use only slots 0 to 75.
            For i = 0 To 99 'max75　
                data1(index).Kiseki_X(i) = 9999
                data1(index).Kiseki_Y(i) = 9999
                data2(index).Kiseki_X(i) = 9999
                data2(index).Kiseki_Y(i) = 9999
            Next
        Next
        '===============================================================================================================================
        '       シリアルポートの設定
        '===============================================================================================================================
        Dim ports As String()

        'シリアルポート一覧を取得する
        Dim port As String
        ports = IO.Ports.SerialPort.GetPortNames()

        'シリアルポートをコンボボックスに表示する
        TargetPortNameComboBox.Items.Clear()

        For Each port In ports
            TargetPortNameComboBox.Items.Add(port)
        Next port

        ' With no ports the combo stays empty and nothing is selected.
        If TargetPortNameComboBox.Items.Count = 0 Then
            MsgBox("ＣＯＭポートがありません！")
        Else
            ' The saved index can point past the current list, for example 3 when only two ports
            ' exist; the setter then throws and the first port is chosen instead.
            Try
                TargetPortNameComboBox.SelectedIndex = My.Settings.com1_no
            Catch ex As Exception
                TargetPortNameComboBox.SelectedIndex = 0
            End Try

        End If

        'プリンタ用テキストボックス設定
        PrinterPortName_ComboBox.Items.Clear()      'プリンタコンボボックスのクリア
        Dim printer As String
        For Each printer In System.Drawing.Printing.PrinterSettings.InstalledPrinters
            PrinterPortName_ComboBox.Items.Add(printer)     'プリンタコンボボックスに設定する
        Next

        ' FindString matches the start of an item, case-insensitively, and returns -1 when no
        ' installed printer begins with that name; the connect button is then disabled and the
        ' print box unchecked.
        index = PrinterPortName_ComboBox.FindString("NPI ExD NP-T200")
        If index = -1 Then
            Printer_Setuzoku_Button.Enabled = False
            Printer_CheckBox.Checked = False
        Else
            PrinterPortName_ComboBox.SelectedIndex = index
            ' Selecting the printer here also sets PrintDocument1's target, so printing needs no
            ' further choice.
            PrintDocument1.PrinterSettings.PrinterName = PrinterPortName_ComboBox.Text                 '使用するプリンタ名の設定
            PrinterName_TextBox.Text = PrinterPortName_ComboBox.Text
        End If


        選手名_TextBox.Text = My.Settings.選手名
        所属_TextBox.Text = My.Settings.所属
        競技名_ComboBox.SelectedIndex = My.Settings.競技名
        ' These restored indices must be valid for their lists; an out-of-range value throws here,
        ' with no fallback as for the port.
        Target_bps_ComboBox.SelectedIndex = My.Settings.com1_bps
        SoundFile_TextBox.Text = My.Settings.サウンド
        表示時間_ComboBox.SelectedIndex = 0
        表示時間_ComboBox2.SelectedIndex = 0
        拡大_flag = My.Settings.拡大_flag
        再表示_Button.Enabled = False
        自動再生_CheckBox.Checked = False

        再表示_Button.Visible = False
        自動再生_CheckBox.Visible = False
        表示時間_ComboBox2.Visible = False
        Label17.Visible = False

        If 拡大_flag = 1 Then
            拡大_Button.BackColor = Color.Orange
            縮小_Button.BackColor = Color.LightGray
        Else
            拡大_Button.BackColor = Color.LightGray
            縮小_Button.BackColor = Color.Orange
        End If

        If My.Settings.ファイナル = 1 Then
            ファイナルCheckBox.Checked = True
        Else
            ファイナルCheckBox.Checked = False
        End If

        ' Combo indices 0 and 1 set 競技名 to 1, and 2 and 3 set it to 0; any other index leaves 競技名
        ' unchanged. Later, 0 selects six ten-shot series and 1 selects four.
        If (競技名_ComboBox.SelectedIndex = 0) Or (競技名_ComboBox.SelectedIndex = 1) Then
            競技名 = 1
        ElseIf (競技名_ComboBox.SelectedIndex = 2) Or (競技名_ComboBox.SelectedIndex = 3) Then
            競技名 = 0
        End If

        If ライフル_CheckBox.Checked = False Then
            make_mato()
        Else
            make_r_mato()
        End If
        make_graph()

        '30m 標的
        If 本射標的_flag = True Then
            PictureBox1.Image = Mato10_1
            PictureBox2.Image = Mato10_1
        Else
            PictureBox1.Image = Mato10_1
            PictureBox2.Image = Mato10_1_S
        End If


        ' 本射標的_flag was set False above, so at load PictureBox2 starts with Mato10_1_S; when the
        ' saved zoom is on, both boxes are replaced by Mato10_6.
        If 拡大_flag = 1 Then
            PictureBox1.Image = Mato10_6
            PictureBox2.Image = Mato10_6
        End If

        PictureBox3.Image = Graph3

        矢印作成()

        UserDIR = Environment.GetFolderPath(Environment.SpecialFolder.Personal)
        myAssembly = System.Reflection.Assembly.GetExecutingAssembly()

        myVersion = myAssembly.GetName.Version

        VersionNo = myVersion.ToString()
        Ver_Label.Text = "Ver " + VersionNo

        ' An empty log path defaults to a koto folder under the user's Documents folder, which is
        ' created if it does not exist.
        If (Log_TextBox.Text = "") Then
            Log_TextBox.Text = Environment.GetFolderPath(Environment.SpecialFolder.Personal) + "\koto\"
        End If

        If Not Directory.Exists(Log_TextBox.Text) Then
            Directory.CreateDirectory(Log_TextBox.Text)
        End If

        ' KeyPreview lets Pistol_Target_KeyUp see F1, F2, R and S even while a child control has focus.
        KeyPreview = True
    End Sub

    ''' <summary>
    ''' Closes the port and stores the current selections back into settings, so the next Load
    ''' restores them.
    ''' </summary>
    Private Sub Pistol_Target_FormClosed(sender As System.Object, e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        If SerialPort1.IsOpen = True Then
            ' Errors on close are ignored because the program is ending.
            Try
                'ポートを閉じる
                SerialPort1.Close()
            Catch ex As Exception
                'プログラム終了時に特別なエラー処理は必要ないので同じ内容です。
            End Try
        End If

        ' With an empty port list this stores -1, which the next Load catches and replaces with 0.
        My.Settings.com1_no = TargetPortNameComboBox.SelectedIndex
        My.Settings.com1_bps = Target_bps_ComboBox.SelectedIndex
        My.Settings.選手名 = 選手名_TextBox.Text
        My.Settings.所属 = 所属_TextBox.Text
        My.Settings.競技名 = 競技名_ComboBox.SelectedIndex
        My.Settings.サウンド = SoundFile_TextBox.Text
        My.Settings.拡大_flag = 拡大_flag
        ' The check state is saved as 1 or 0 because Load compares ファイナル with 1.
        If ファイナルCheckBox.Checked = True Then
            My.Settings.ファイナル = 1
        Else
            My.Settings.ファイナル = 0
        End If

        My.Settings.Save()
    End Sub

    ''' <summary>
    ''' A new font is built from the size box for each page and disposed after drawing;
    ''' PrintingText1 is drawn in one block at the top-left corner, and since HasMorePages is not
    ''' set, output ends after this page.
    ''' </summary>
    Private Sub PrintDocument1_PrintPage(sender As System.Object, e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        '使用するフォントの変更
        PrintFont1 = New System.Drawing.Font("ＭＳ Ｐゴシック", _
                                            System.Convert.ToSingle(Font_NumericUpDown.Value))
        '印刷する
        e.Graphics.DrawString(PrintingText1, PrintFont1, System.Drawing.Brushes.Black, 0, 0)
        PrintFont1.Dispose()
    End Sub

    Private Sub EXIT_Button_Click(sender As System.Object, e As System.EventArgs) Handles EXIT_Button.Click
        Close()
    End Sub

    ''' <summary>
    ''' Builds the save text first, then asks for a file in Documents and writes the text as
    ''' Shift_JIS; a canceled dialog writes nothing, though 書き込み_TextBox has already been rebuilt.
    ''' </summary>
    Private Sub 保存_Button_Click(sender As System.Object, e As System.EventArgs) Handles 保存_Button.Click
        Dim ofd As New SaveFileDialog()
        Dim enc As Encoding

        enc = Encoding.GetEncoding("shift_jis")
        ' The default name is the player name, an underscore and a timestamp down to seconds, so
        ' successive saves get distinct names.
        ofd.FileName = 選手名_TextBox.Text + "_" + DateTime.Now.ToString("yyyy年MM月dd日HH時mm分ss秒") + ".koto"
        ofd.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Personal)
        ofd.Filter = "ファイル(*.koto)|*.koto|すべてのファイル(*.*)|*.*"
        ofd.FilterIndex = 1
        ofd.Title = "保存先のファイルを選択してください"
        ofd.RestoreDirectory = True
        ofd.OverwritePrompt = True
        ofd.CheckPathExists = True

        Call 書き込みファイル作成()

        If (ofd.ShowDialog() = DialogResult.OK) Then
            Try
                'ファイル書き込み
                System.IO.File.WriteAllText(ofd.FileName, 書き込み_TextBox.Text, enc)

            Catch ex As Exception
                ' A write failure shows the exception message and nothing is retried.
                MsgBox(ex.Message + vbCrLf)
            End Try
        Else
            Exit Sub
        End If

    End Sub

    ''' <summary>
    ''' Builds the .koto text that 読み込みファイル作成 parses: four header lines (competition index,
    ''' affiliation, player name, 弾数), then two lines for each shot from 1 to 70.
    ''' </summary>
    Private Sub 書き込みファイル作成()
        Dim i, index As Integer
        書き込み_TextBox.Text = ""
        書き込み_TextBox.AppendText(競技名_ComboBox.SelectedIndex & vbCrLf)
        書き込み_TextBox.AppendText(所属_TextBox.Text & vbCrLf)
        書き込み_TextBox.AppendText(選手名_TextBox.Text & vbCrLf)
        書き込み_TextBox.AppendText(弾数.ToString & vbCrLf)
        ' Element 0 is never written; shots start at 1.
        For index = 1 To 70
            書き込み_TextBox.AppendText(index.ToString & ",")
            書き込み_TextBox.AppendText(data1(index).Tokuten.ToString & ",")
            書き込み_TextBox.AppendText(data1(index).Xpos.ToString & ",")
            書き込み_TextBox.AppendText(data1(index).Ypos.ToString & ",")
            書き込み_TextBox.AppendText(data1(index).Hokou.ToString & ",")
            書き込み_TextBox.AppendText(vbCrLf)
            ' The second line holds 76 X,Y pairs, 152 numbers, each followed by a comma, so the
            ' line ends with a trailing comma.
            For i = 0 To 75
                書き込み_TextBox.AppendText(data1(index).Kiseki_X(i).ToString & ",")
                書き込み_TextBox.AppendText(data1(index).Kiseki_Y(i).ToString & ",")
            Next
            書き込み_TextBox.AppendText(vbCrLf)
        Next

    End Sub

    ''' <summary>
    ''' Loads a .koto file, rebuilds data1 from it, clears and redraws the target, and recomputes
    ''' the series totals and X counts shown on the score page.
    ''' </summary>
    Private Sub 読み込み_Button_Click(sender As System.Object, e As System.EventArgs) Handles 読み込み_Button.Click
        Dim stat_point As Integer
        Dim juho_tokuten10, juho_tokuten20, juho_tokuten30, juho_tokuten40, juho_tokuten50, juho_tokuten60 As Decimal
        Dim juho_X10, juho_X20, juho_X30, juho_X40, juho_X50, juho_X60 As Integer
        Dim ライン As String = ""
        Dim open_file2 As New OpenFileDialog

        open_file2.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Personal)
        open_file2.Filter = "ファイル|*.koto|すべてのファイル(*.*)|*.*"
        open_file2.FilterIndex = 1
        open_file2.Title = "開くファイルを選択してください"
        open_file2.RestoreDirectory = True
        open_file2.CheckFileExists = True
        open_file2.CheckPathExists = True

        If (open_file2.ShowDialog() = DialogResult.OK) Then
            Try

                ' Shift_JIS matches the encoding the save handler writes with.
                Using sr As New System.IO.StreamReader(open_file2.FileName, System.Text.Encoding.GetEncoding("Shift_JIS"))
                    読み込み_TextBox.Text = sr.ReadToEnd()

                    Call 読み込みファイル作成()

                    ' The target is cleared only after the data has been parsed, and then shots up
                    ' to 弾数 - 1 are drawn.
                    Call 標的クリア()
                    得点_TextBox.Text = ""


                    ' 弾数 holds one more than the number of shots fired, so a value of 1 means
                    ' there is nothing to draw.
                    If 弾数 > 1 Then
                        着弾点表示2(弾数 - 1)
                    End If


                    ' Each pass adds one shot to each of six series: pass 3 adds shots 3, 13, 23,
                    ' 33, 43 and 53. Decimal locals start at 0, so the sums need no reset.
                    For stat_point = 1 To 10 'stat
                        ' In final mode decimal scores are summed as they are; otherwise each is
                        ' floored first, so 10.4 and 9.8 add up to 19, not 20.2.
                        If ファイナルCheckBox.Checked Then
                            juho_tokuten10 += data1(stat_point).Tokuten
                            juho_tokuten20 += data1(stat_point + 10).Tokuten
                            juho_tokuten30 += data1(stat_point + 20).Tokuten
                            juho_tokuten40 += data1(stat_point + 30).Tokuten
                            juho_tokuten50 += data1(stat_point + 40).Tokuten
                            juho_tokuten60 += data1(stat_point + 50).Tokuten
                        Else
                            juho_tokuten10 += Math.Floor(data1(stat_point).Tokuten)
                            juho_tokuten20 += Math.Floor(data1(stat_point + 10).Tokuten)
                            juho_tokuten30 += Math.Floor(data1(stat_point + 20).Tokuten)
                            juho_tokuten40 += Math.Floor(data1(stat_point + 30).Tokuten)
                            juho_tokuten50 += Math.Floor(data1(stat_point + 40).Tokuten)
                            juho_tokuten60 += Math.Floor(data1(stat_point + 50).Tokuten)
                        End If
                        ' A shot counts as an X when its unfloored score reaches X点, whichever
                        ' scoring mode is set.
                        If (data1(stat_point).Tokuten >= X点) Then
                            juho_X10 = juho_X10 + 1
                        End If
                        If (data1(stat_point + 10).Tokuten >= X点) Then
                            juho_X20 = juho_X20 + 1
                        End If
                        If (data1(stat_point + 20).Tokuten >= X点) Then
                            juho_X30 = juho_X30 + 1
                        End If
                        If (data1(stat_point + 30).Tokuten >= X点) Then
                            juho_X40 = juho_X40 + 1
                        End If
                        If (data1(stat_point + 40).Tokuten >= X点) Then
                            juho_X50 = juho_X50 + 1
                        End If
                        If (data1(stat_point + 50).Tokuten >= X点) Then
                            juho_X60 = juho_X60 + 1
                        End If
                    Next

                    合計点数10_TextBox.Text = juho_tokuten10.ToString("F1")
                    合計点数20_TextBox.Text = juho_tokuten20.ToString("F1")
                    合計点数30_TextBox.Text = juho_tokuten30.ToString("F1")
                    合計点数40_TextBox.Text = juho_tokuten40.ToString("F1")

                    X点10_TextBox.Text = juho_X10.ToString
                    X点20_TextBox.Text = juho_X20.ToString
                    X点30_TextBox.Text = juho_X30.ToString
                    X点40_TextBox.Text = juho_X40.ToString

                    ' When 競技名 is 0, six series and their total are shown, with shot 61 as the
                    ' extra shot; when it is 1, four series are shown and shot 41 goes in the same
                    ' box. A zero score means no shot, so the box is left blank.
                    If 競技名 = 0 Then
                        合計点数50_TextBox.Text = juho_tokuten50.ToString("F1")
                        合計点数60_TextBox.Text = juho_tokuten60.ToString("F1")
                        合計点数_TextBox.Text = (juho_tokuten10 + juho_tokuten20 + juho_tokuten30 + juho_tokuten40 + juho_tokuten50 + juho_tokuten60).ToString("F1")
                        X点50_TextBox.Text = juho_X50.ToString
                        X点60_TextBox.Text = juho_X60.ToString
                        X点合計_TextBox.Text = (juho_X10 + juho_X20 + juho_X30 + juho_X40 + juho_X50 + juho_X60).ToString
                        If data1(61).Tokuten = 0 Then
                            点数61_TextBox1.Text = ""
                        Else
                            If ファイナルCheckBox.Checked Then
                                点数61_TextBox1.Text = data1(61).Tokuten.ToString("F1")
                            Else
                                点数61_TextBox1.Text = Math.Floor(data1(61).Tokuten).ToString
                            End If
                        End If
                    ElseIf 競技名 = 1 Then
                        合計点数_TextBox.Text = (juho_tokuten10 + juho_tokuten20 + juho_tokuten30 + juho_tokuten40).ToString("F1")
                        If data1(41).Tokuten = 0 Then
                            点数61_TextBox1.Text = ""
                        Else
                            If ファイナルCheckBox.Checked Then
                                点数61_TextBox1.Text = data1(41).Tokuten.ToString("F1")
                            Else
                                点数61_TextBox1.Text = Math.Floor(data1(41).Tokuten).ToString
                            End If
                        End If
                        X点合計_TextBox.Text = (juho_X10 + juho_X20 + juho_X30 + juho_X40).ToString
                    End If
                    弾数1_10Button.PerformClick()
                End Using
            Catch ex As Exception
                ' A read or parse error shows its message; the trajectory redraw below still runs.
                MsgBox(ex.Message + vbCrLf)
            End Try

            軌跡再表示(1, 0)

        End If
    End Sub

    ''' <summary>
    ''' Parses 読み込み_TextBox in the order 書き込みファイル作成 writes it. Field 0 of each shot line, the shot
    ''' number, is ignored; shots are stored by loop position.
    ''' </summary>
    Private Sub 読み込みファイル作成()
        Dim a As String
        Dim c(160) As String
        Dim cnt, index, j As Integer
        Dim sr As New StringReader(読み込み_TextBox.Text)

        Try
            競技名_ComboBox.SelectedIndex = Integer.Parse(sr.ReadLine())
            所属_TextBox.Text = sr.ReadLine()
            選手名_TextBox.Text = sr.ReadLine()
            弾数 = Integer.Parse(sr.ReadLine())
            For index = 1 To 70

                a = sr.ReadLine()
                ' Split replaces the 161-element array declared above.
                c = Split(a, ",", -1, CompareMethod.Text)
                data1(index).Tokuten = Decimal.Parse(c(1))
                data1(index).Xpos = Double.Parse(c(2))
                data1(index).Ypos = Double.Parse(c(3))
                data1(index).Hokou = Integer.Parse(c(4))

                a = sr.ReadLine()
                c = Split(a, ",", -1, CompareMethod.Text)
                cnt = 0

                ' cnt steps through the pairs two fields at a time, so j = 3 reads fields 6 and 7;
                ' the empty field after the trailing comma is never read.
                For j = 0 To 75
                    data1(index).Kiseki_X(j) = Convert.ToDouble(c(cnt))
                    data1(index).Kiseki_Y(j) = Convert.ToDouble(c(cnt + 1))
                    cnt = cnt + 2
                Next

            Next
        Catch ex As Exception
            ' On a bad line the error is shown, the shots already parsed keep their new values,
            ' and later shots keep their old ones.
            MsgBox(ex.Message + vbCrLf)
        End Try

        sr.Close()
    End Sub

    Private Sub TabControl1_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles TabControl1.SelectedIndexChanged
        If TabControl1.SelectedIndex = 0 Then
        ElseIf TabControl1.SelectedIndex = 1 Then
        End If
    End Sub

    ''' <summary>
    ''' Returns to the first tab and redraws at the current zoom level.
    ''' </summary>
    Private Sub 戻る_Button_Click(sender As System.Object, e As System.EventArgs) Handles 戻る_Button.Click
        TabControl1.SelectedTab = TabPage1
        If 拡大_flag = 1 Then
            拡大キー()
        Else
            縮小キー()
        End If
    End Sub
    Private Sub 拡大_Button_Click(sender As System.Object, e As System.EventArgs) Handles 拡大_Button.Click
        拡大キー()
    End Sub

    Private Sub 縮小_Button_Click(sender As System.Object, e As System.EventArgs) Handles 縮小_Button.Click
        縮小キー()
    End Sub
    ''' <summary>
    ''' Turns zoom on and redraws. During a session it redraws the latest main shot (弾数 - 1) or the
    ''' latest sighting shot (試射弾数 - 1); otherwise, when the review page shows a shot, it redraws
    ''' that shot with the routine the last button chose, then replays its trajectory.
    ''' </summary>
    Public Sub 拡大キー()
        Dim i As Integer

        拡大_Button.BackColor = Color.Orange
        縮小_Button.BackColor = Color.LightGray
        拡大_flag = 1
        If 開始_flag = True Then
            If 本射_flag = True Then
                着弾点表示2(弾数 - 1)
            Else
                着弾点表示3(試射弾数 - 1)
            End If
        Else
            If 弾数2_TextBox.Text <> "" Then
                ' Integer.Parse throws if the box holds anything other than a whole number.
                i = Integer.Parse(弾数2_TextBox.Text)

                ' 弾数_Button_flag 1 means a single-shot button filled the page, so 着弾点表示4 gets the
                ' number as it is; otherwise 着弾点表示2 gets it plus 9, so 11 becomes 20.
                If 弾数_Button_flag = 1 Then
                    着弾点表示4(i)
                Else
                    着弾点表示2(i + 9)
                End If
                軌跡再表示(i, 0)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same steps as 拡大キー with zoom off; the two must be changed together.
    ''' </summary>
    Public Sub 縮小キー()
        Dim i As Integer
        拡大_Button.BackColor = Color.LightGray
        縮小_Button.BackColor = Color.Orange
        拡大_flag = 0
        If 開始_flag = True Then
            If 本射_flag = True Then
                着弾点表示2(弾数 - 1)
            Else
                着弾点表示3(試射弾数 - 1)
            End If
        Else
            If 弾数2_TextBox.Text <> "" Then
                i = Integer.Parse(弾数2_TextBox.Text)
                If 弾数_Button_flag = 1 Then
                    着弾点表示4(i)
                Else
                    着弾点表示2(i + 9)
                End If
                軌跡再表示(i, 0)
            End If
        End If
    End Sub

    ''' <summary>
    ''' KeyData includes modifier keys, so Shift+R or Ctrl+F1 do not match; only the plain keys act.
    ''' </summary>
    Private Sub Pistol_Target_KeyUp(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        If (e.KeyData = Keys.F1) Then

            拡大キー()

        ElseIf (e.KeyData = Keys.F2) Then

            縮小キー()

        ElseIf (e.KeyData = Keys.R) Then

            本射_Button.PerformClick()

        ElseIf (e.KeyData = Keys.S) Then

            試射_Button.PerformClick()

        End If
    End Sub

    ''' <summary>
    ''' Opens the review page for the shot whose number is on this button: it copies the number and
    ''' score, replays the trajectory, draws the shot, and sets 弾数_Button_flag so a later zoom
    ''' change redraws it the same way. A blank button means no shot and does nothing.
    ''' </summary>
    Private Sub 弾数10_Button_Click(sender As System.Object, e As System.EventArgs) Handles 弾数10_Button.Click
        Dim no As Integer
        If (弾数10_Button.Text = "") Then
            Exit Sub
        End If
        TabControl1.SelectedTab = TabPage2
        弾数2_TextBox.Text = 弾数10_Button.Text
        得点2_TextBox.Text = 点数10_TextBox.Text

        no = Integer.Parse(弾数10_Button.Text)
        軌跡再表示(no, 0)
        着弾点表示4(no)
        弾数_Button_flag = 1
    End Sub

    ''' <summary>
    ''' Same steps as 弾数10_Button_Click, using this button and its score box.
    ''' </summary>
    Private Sub 弾数9_Button_Click(sender As System.Object, e As System.EventArgs) Handles 弾数9_Button.Click
        Dim no As Integer
        If (弾数9_Button.Text = "") Then
            Exit Sub
        End If
        TabControl1.SelectedTab = TabPage2
        弾数2_TextBox.Text = 弾数9_Button.Text
        得点2_TextBox.Text = 点数9_TextBox.Text

        no = Integer.Parse(弾数9_Button.Text)
        軌跡再表示(no, 0)
        着弾点表示4(no)
        弾数_Button_flag = 1
    End Sub

    ''' <summary>
    ''' Same steps as 弾数10_Button_Click, using this button and its score box.
    ''' </summary>
    Private Sub 弾数8_Button_Click(sender As System.Object, e As System.EventArgs) Handles 弾数8_Button.Click
        Dim no As Integer
        If (弾数8_Button.Text = "") Then
            Exit Sub
        End If
        TabControl1.SelectedTab = TabPage2
        弾数2_TextBox.Text = 弾数8_Button.Text
        得点2_TextBox.Text = 点数8_TextBox.Text

        no = Integer.Parse(弾数8_Button.Text)
        軌跡再表示(no, 0)
        着弾点表示4(no)
        弾数_Button_flag = 1
    End Sub

    ''' <summary>
    ''' Same steps as 弾数10_Button_Click, using this button and its score box.
    ''' </summary>
    Private Sub 弾数7_Button_Click(sender As System.Object, e As System.EventArgs) Handles 弾数7_Button.Click
        Dim no As Integer
        If (弾数7_Button.Text = "") Then
            Exit Sub
        End If
        TabControl1.SelectedTab = TabPage2
        弾数2_TextBox.Text = 弾数7_Button.Text
        得点2_TextBox.Text = 点数7_TextBox.Text

        no = Integer.Parse(弾数7_Button.Text)
        軌跡再表示(no, 0)
        着弾点表示4(no)
        弾数_Button_flag = 1
    End Sub
End Class
