' Stand-in for NiiPrinterCLib, the driver library of the NII thermal line printer (a device that
' can't be had here). Each call appends what it was given, as one line, to the spool file
' <printer name>.txt in the folder that NII_SPOOL names, else the temp folder. An empty printer
' name is no printer: the call answers -1, as the driver does for a printer it can't find.
Namespace NiiPrinterCLib
    Public Class NIIClassLib

        Public Function NiiResetPrinter(ByVal printerName As String) As Integer
            Return Spool(printerName, "RESET")
        End Function

        Public Function NiiPrint(ByVal printerName As String, ByVal data As String, ByVal length As Long, ByRef ack As Long) As Integer
            Return Spool(printerName, data)
        End Function

        Public Function NiiImagePrint(ByVal printerName As String, ByVal hdc As IntPtr, ByVal width As Integer, ByVal height As Integer, ByVal flag As Boolean, ByRef jobId As Long) As Integer
            Return Spool(printerName, "IMAGE " & width & "x" & height)
        End Function

        Private Function Spool(ByVal printerName As String, ByVal line As String) As Integer
            If String.IsNullOrEmpty(printerName) Then
                Return -1
            End If
            Dim folder As String = Environment.GetEnvironmentVariable("NII_SPOOL")
            If String.IsNullOrEmpty(folder) Then
                folder = Path.GetTempPath()
            End If
            File.AppendAllText(Path.Combine(folder, printerName & ".txt"), line & vbLf)
            Return 0
        End Function

    End Class
End Namespace
