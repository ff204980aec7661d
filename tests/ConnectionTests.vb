''' <summary>
''' Checks the connect button against SerialPort1's open state: Station.Connect picks /dev/ttyUSB0
''' and clicks 接続_Button, which is expected to open the port at 115200 baud and relabel the button,
''' and a second click closes it. With the rifle option checked before Start, the port is expected
''' to run at 9600 baud and the face to change.
''' </summary>
Public Class ConnectionTests

    <Fact>
    Public Sub ConnectOpensTheTargetPortAndDisconnectClosesIt()
        Using station As New Station()
            Dim form = station.Form
            station.Connect()
            Assert.True(form.SerialPort1.IsOpen)
            Assert.Equal(115200, form.SerialPort1.BaudRate)
            Assert.Equal("切断", form.接続_Button.Text)

            station.Click(form.接続_Button)
            Assert.False(form.SerialPort1.IsOpen)
            Assert.Equal("接続", form.接続_Button.Text)
        End Using
    End Sub

    <Fact>
    Public Sub RifleTargetTakes9600BaudItsOwnFaceAndTheSameLines()
        Using station As New Station()
            Dim form = station.Form
            Assert.Equal(Color.White.ToArgb(), station.FaceAt(34))

            form.ライフル_CheckBox.Checked = True
            station.Start()
            Assert.Equal(9600, form.SerialPort1.BaudRate)
            station.Click(form.本射_Button)
            Assert.Equal(Color.Gray.ToArgb(), station.FaceAt(34))
            ' Only the X and Y fields of this line are checked, so the rifle target is expected to
            ' use the same comma-separated layout as the pistol one.
            station.Send("9.5,120,-80,0,0,R")
            Assert.Equal("120", form.XPOS_TextBox.Text)
            Assert.Equal("-80", form.YPOS_TextBox.Text)
        End Using
    End Sub

End Class
