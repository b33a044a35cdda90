Imports System.IO.Ports
Imports System.Threading.Thread

Module mdlPuerto

    Public Function cargaCOM() As Integer
        Dim Port As String
        Dim Ports() As String = SerialPort.GetPortNames()
        Dim cnt As Integer
        cnt = 0
        frmPrincipal.cboPuertos.Items.Clear()
        For Each Port In Ports
            frmPrincipal.cboPuertos.Items.Add(Port)
            cnt = cnt + 1
        Next Port
        Return cnt
    End Function

    Public Function verifPuerto(ByVal npuerto As Integer) As Boolean

        ' Any error while opening returns False.
        On Error GoTo falla
        frmPrincipal.SerialPort1.PortName = "COM" & npuerto
        frmPrincipal.SerialPort1.Open()
        frmPrincipal.SerialPort1.Close()

        Return True
falla:
        Return False
    End Function

    Public Function mandaPuerto(ByVal buffer As Byte()) As Boolean
        If Not frmPrincipal.SerialPort1.IsOpen Then
            With frmPrincipal.SerialPort1
                .PortName = frmPrincipal.cboPuertos.Text
                .BaudRate = 9600
                .DataBits = 8
                .Parity = Parity.None
                .StopBits = StopBits.One
                ' A port that does not open (busy or unplugged) makes the send return False.
                Try
                    .Open()
                Catch
                End Try
                .WriteTimeout = 1000
            End With
        End If
        If frmPrincipal.SerialPort1.IsOpen Then
            With frmPrincipal.SerialPort1
                ' The count is UBound, one less than the length, so the trailing 0 from the final
                ' separator is not sent.
                .Write(buffer, 0, UBound(buffer))
                ' Any pending byte keeps the loop going; DoEvents keeps the form responsive
                ' meanwhile, and a second press may send and close the port before it ends.
                Do While .IsOpen AndAlso .BytesToWrite
                    Application.DoEvents()
                    Sleep(10)
                Loop
            End With
            mandaPuerto = True
        Else
            mandaPuerto = False
        End If
        ' The port is closed after each send and reopened with these settings next time.
        If frmPrincipal.SerialPort1.IsOpen Then
            frmPrincipal.SerialPort1.Close()
        End If
    End Function

End Module
