' Drives frmPrincipal as the program does, through its default instance, with the sign's stand-in
' (stubs/cartel.sh) behind each port.
Public Class FrmPrincipalTests
    Implements IDisposable

    Private ReadOnly carteles As New List(Of Process)

    Private ReadOnly Property Forma As frmPrincipal
        Get
            ' This is the same default instance the program uses, so the tests and the application
            ' share one form until Dispose sets it to Nothing.
            Return CARTEL_ASCII.My.MyProject.Forms.frmPrincipal
        End Get
    End Property

    ' Starts the sign's stand-in at the link given and waits for its port.
    Private Function Cartel(link As String) As Process
        ' The script path climbs four folders up from the test output to the stubs folder, and the
        ' link path is passed as the script's argument.
        Dim info As New ProcessStartInfo("bash", """" & Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "../../../../stubs/cartel.sh") & """ " & link)
        info.UseShellExecute = False
        info.RedirectStandardOutput = True
        File.Delete(link)
        Cartel = Process.Start(info)
        carteles.Add(Cartel)
        Do Until File.Exists(link) OrElse Cartel.HasExited
            Threading.Thread.Sleep(20)
        Loop
    End Function

    ' The next n codes the stand-in receives, written as txtASCII shows them.
    Private Function Recibe(cartel As Process, n As Integer) As String
        Dim codigos = ""
        For i = 1 To n
            ' Each read has five seconds to finish; each code is trimmed and then followed by " -
            ' ", so reading 72, 105 and 44 gives "72 - 105 - 44 - ".
            Dim linea = cartel.StandardOutput.ReadLineAsync()
            Assert.True(linea.Wait(5000), "the sign received no more codes")
            codigos &= linea.Result.Trim() & " - "
        Next
        Return codigos
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Setting the default instance to Nothing disposes it, so the next test builds a new form.
        CARTEL_ASCII.My.MyProject.Forms.frmPrincipal = Nothing
        For Each p In carteles
            Process.Start("kill", CStr(p.Id)).WaitForExit()
            p.WaitForExit()
        Next
    End Sub

    <Fact>
    Public Sub AlArrancarListaLosPuertosYEligeElUltimo()
        Cartel("/dev/ttyUSB91")
        Dim app As New CARTEL_ASCII.My.MyApplication()
        ' OnCreateMainForm is protected, so reflection calls it as program startup would.
        app.GetType().GetMethod("OnCreateMainForm", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(app, Nothing)
        Assert.Same(Forma, app.ApplicationContext.MainForm)
        Forma.Show()
        Assert.Equal("Manda Bytes", Forma.Text)
        Assert.Equal(SerialPort.GetPortNames(), Forma.cboPuertos.Items.Cast(Of String)())
        Assert.Contains("/dev/ttyUSB91", Forma.cboPuertos.Items.Cast(Of String)())
        Assert.Equal(Forma.cboPuertos.Items.Count - 1, Forma.cboPuertos.SelectedIndex)
    End Sub

    <Fact>
    Public Sub ActualizarLeeOtraVezLosPuertos()
        Forma.Show()
        Cartel("/dev/ttyUSB92")
        ' The port list is filled when the form loads, so a port created afterward appears only
        ' after Actualizar.
        Assert.DoesNotContain("/dev/ttyUSB92", Forma.cboPuertos.Items.Cast(Of String)())
        Forma.cmdActualizar.PerformClick()
        Assert.Contains("/dev/ttyUSB92", Forma.cboPuertos.Items.Cast(Of String)())
    End Sub

    <Fact>
    Public Sub ArmarCadenaDaLosCodigosDeCadaLinea()
        Forma.Show()
        Forma.txtDatos.Text = "Hola" & vbLf & ".300" & vbCrLf & ".-1"
        Forma.cmdArmaCadena.PerformClick()
        ' Lines split on both LF and CRLF, and ".300" gives 44 while ".-1" gives 255, each
        ' matching its value modulo 256.
        Assert.Equal("72 - 111 - 108 - 97 - 44 - 255 - ", Forma.txtASCII.Text)
        Forma.txtDatos.Text = ""
        ' Empty input returns False and leaves the previous codes in txtASCII.
        Assert.False(Forma.armaASCII())
        Assert.Equal("72 - 111 - 108 - 97 - 44 - 255 - ", Forma.txtASCII.Text)
    End Sub

    <Fact>
    Public Sub EnviarMandaLosCodigosAlPuertoElegido()
        Dim letrero = Cartel("/dev/ttyUSB93")
        Forma.Show()
        Forma.cboPuertos.SelectedItem = "/dev/ttyUSB93"
        Forma.txtDatos.Text = "Hi" & vbCrLf & ".300"
        Forma.cmdEnviar.PerformClick()
        Assert.Equal("72 - 105 - 44 - ", Recibe(letrero, 3))
        Assert.Equal("72 - 105 - 44 - ", Forma.txtASCII.Text)
        Assert.False(Forma.SerialPort1.IsOpen)
        ' The repeat click sends 72, 105 and 44 again, the empty text sends nothing, and "A" sends
        ' 65, so four codes arrive.
        Forma.cmdEnviar.PerformClick()
        Forma.txtDatos.Text = ""
        Forma.cmdEnviar.PerformClick()
        Forma.txtDatos.Text = "A"
        Forma.cmdEnviar.PerformClick()
        Assert.Equal("72 - 105 - 44 - 65 - ", Recibe(letrero, 4))
        ' With the sign unplugged the send fails and the program goes on.
        Process.Start("kill", CStr(letrero.Id)).WaitForExit()
        letrero.WaitForExit()
        Assert.False(mandaPuerto(New Byte() {65, 0}))
    End Sub

    <Fact>
    Public Sub VerifPuertoAbreElPuertoCOMn()
        ' verifPuerto(n) is expected to open a port named COMn relative to the working directory,
        ' so 96 finds this link and 97 finds none.
        Cartel(Path.Combine(Environment.CurrentDirectory, "COM96"))
        Assert.True(verifPuerto(96))
        Assert.False(verifPuerto(97))
    End Sub

End Class
