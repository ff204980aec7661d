' Stand-in for what Windows does and Mono on Linux does not: Mono never raises
' SerialPort.DataReceived, the program's only way to hear the target. This launcher loads the
' program's exe, starts a background thread that raises DataReceived on each open SerialPort field
' of each open form while bytes are waiting (through Mono's internal OnDataReceived, on its own
' thread as Windows does), then runs the program's entry point. Use: mono Launcher.exe Program.exe
Imports System.IO.Ports
Imports System.Reflection
Imports System.Threading
Imports System.Windows.Forms

Module Launcher

    Sub Main(ByVal args() As String)
        Dim program As Assembly = Assembly.LoadFrom(args(0))
        Dim watcher As New Thread(AddressOf RaiseDataReceived)
        watcher.IsBackground = True
        watcher.Start()
        program.EntryPoint.Invoke(Nothing, New Object() {args.Skip(1).ToArray()})
    End Sub

    Private Sub RaiseDataReceived()
        Const Fields As BindingFlags = BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.NonPublic
        Dim onDataReceived As MethodInfo = GetType(SerialPort).GetMethod("OnDataReceived", Fields, Nothing, New Type() {GetType(SerialDataReceivedEventArgs)}, Nothing)
        Dim chars As Object = Activator.CreateInstance(GetType(SerialDataReceivedEventArgs), Fields, Nothing, New Object() {SerialData.Chars}, Nothing)

        Do
            Thread.Sleep(5)
            Dim forms() As Form
            Try
                forms = Application.OpenForms.Cast(Of Form)().ToArray()
            Catch ex As InvalidOperationException
                Continue Do
            End Try
            For Each form As Form In forms
                For Each field As FieldInfo In form.GetType().GetFields(Fields)
                    If field.FieldType Is GetType(SerialPort) Then
                        Dim port As SerialPort = field.GetValue(form)
                        Try
                            Do While port IsNot Nothing AndAlso port.IsOpen AndAlso port.BytesToRead > 0
                                onDataReceived.Invoke(port, New Object() {chars})
                            Loop
                        Catch ex As Exception
                            ' The port was closed meanwhile; the next round sees it closed.
                        End Try
                    End If
                Next
            Next
        Loop
    End Sub

End Module
