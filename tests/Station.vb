Imports System.IO.Ports
Imports System.Reflection
Imports System.Text
Imports System.Threading
Imports Pistol_Tartget

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

' The program's main form, shown as the program shows it, driven as a user and the target would:
' the target's lines go through the pty that stubs/start makes (its end is $TARGET) and reach the
' form through SerialPort1.DataReceived, raised as Windows raises it.
Friend Class Station
    Implements IDisposable

    Private Const Members As BindingFlags = BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.NonPublic
    Public ReadOnly Form As New Pistol_Target()

    ' A fresh station starts from the settings' defaults; a restarted one from what was saved last.
    Public Sub New(Optional ByVal restarted As Boolean = False)
        If Not restarted Then
            Pistol_Tartget.My.MySettings.Default.Reset()
        End If
        Form.Show()
        Application.DoEvents()
    End Sub

    Public Function Field(ByVal name As String) As Object
        Return GetType(Pistol_Target).GetField(name, Members).GetValue(Form)
    End Function

    Public Sub SetField(ByVal name As String, ByVal value As Object)
        GetType(Pistol_Target).GetField(name, Members).SetValue(Form, value)
    End Sub

    ' The match shots, data1: what a test writes there is what the form holds.
    Public Function Shots() As Pistol_Target.data()
        Return Field("data1")
    End Function

    Public Sub SetShot(ByVal no As Integer, ByVal score As Decimal, ByVal x As Integer, ByVal y As Integer)
        Shots()(no).Tokuten = score
        Shots()(no).Xpos = x
        Shots()(no).Ypos = y
    End Sub

    Public Sub Run(ByVal member As String, ParamArray args() As Object)
        GetType(Pistol_Target).GetMethod(member, Members).Invoke(Form, args)
    End Sub

    ' A click as the user makes it: on the tab that holds the button.
    Public Sub Click(ByVal button As Button)
        Dim page As Control = button.Parent
        Do Until TypeOf page Is TabPage OrElse page Is Form
            page = page.Parent
        Loop
        If TypeOf page Is TabPage Then
            Form.TabControl1.SelectedTab = page
        End If
        button.PerformClick()
        Application.DoEvents()
    End Sub

    Public Sub Connect()
        Form.TargetPortNameComboBox.SelectedItem = "/dev/ttyUSB0"
        Click(Form.接続_Button)
    End Sub

    ' Connects and starts a session in sighting mode, as 開始 does.
    Public Sub Start()
        Connect()
        Click(Form.開始_Button)
    End Sub

    Public Sub Send(ByVal line As String)
        Target.Write(line)
        Dim args As Object = Activator.CreateInstance(GetType(SerialDataReceivedEventArgs), Members, Nothing, New Object() {SerialData.Chars}, Nothing)
        GetType(SerialPort).GetMethod("OnDataReceived", Members, Nothing, New Type() {GetType(SerialDataReceivedEventArgs)}, Nothing).Invoke(Form.SerialPort1, New Object() {args})
        Application.DoEvents()
    End Sub

    ' The colour of the face in PictureBox1 at r units from its centre, on the diagonal between the labels.
    Public Function FaceAt(ByVal r As Double) As Integer
        Dim offset As Integer = Form.PictureBox1.Width / 2 + r * Form.PictureBox1.Width / 180 / Math.Sqrt(2)
        Return CType(Form.PictureBox1.Image, Bitmap).GetPixel(offset, offset).ToArgb()
    End Function

    Public Sub Key(ByVal pressed As Keys)
        GetType(Control).GetMethod("OnKeyUp", Members).Invoke(Form, New Object() {New KeyEventArgs(pressed)})
        Application.DoEvents()
    End Sub

    ' One shot: the aim on ready lines, the trigger at (x, y), then fifteen lines after it.
    Public Sub Fire(ByVal score As String, ByVal x As Integer, ByVal y As Integer)
        Send("0," & (x + 300) & "," & (y - 300) & ",0,0,R")
        Send("0," & (x + 100) & "," & (y - 100) & ",0,0,R")
        Send(score & "," & x & "," & y & ",0,0,T")
        For k As Integer = 1 To 15
            Send("0," & (x + k) & "," & (y + k) & ",0,0,B")
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Form.Close()
    End Sub

End Class

' The target's end of the pty: what the tests write there reaches the program, and what the program
' writes (S, R) is heard here.
Friend Module Target
    Private ReadOnly path As String = If(Environment.GetEnvironmentVariable("TARGET"), "/tmp/target")
    Private ReadOnly writer As New FileStream(path, FileMode.Open, FileAccess.Write, FileShare.ReadWrite)
    Private ReadOnly heardSoFar As New StringBuilder()

    Sub New()
        Dim listener As New Thread(
            Sub()
                Dim reader As New FileStream(path, FileMode.Open, FileAccess.Read, FileShare.ReadWrite, 1)
                Do
                    Dim b As Integer = reader.ReadByte()
                    SyncLock heardSoFar
                        heardSoFar.Append(ChrW(b))
                    End SyncLock
                Loop
            End Sub)
        listener.IsBackground = True
        listener.Start()
    End Sub

    Public Sub Write(ByVal line As String)
        Dim bytes() As Byte = Encoding.ASCII.GetBytes(line & vbCrLf)
        writer.Write(bytes, 0, bytes.Length)
        writer.Flush()
    End Sub

    ' What the program has sent since the last call.
    Public Function Heard() As String
        Thread.Sleep(200)
        SyncLock heardSoFar
            Heard = heardSoFar.ToString()
            heardSoFar.Clear()
        End SyncLock
    End Function
End Module
