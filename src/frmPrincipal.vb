''' <summary>
''' Turns the lines typed in txtDatos into byte values listed in txtASCII, then parses that list
''' back into a byte array for the serial port helpers. cmdEnviar reads its bytes from txtASCII, so
''' armaASCII must rebuild it first. Loading and refreshing both refill the port list and select the
''' last port.
''' </summary>
Public Class frmPrincipal

    Private Sub cmdEnviar_Click(sender As System.Object, e As System.EventArgs) Handles cmdEnviar.Click
        Dim buff() As Byte
        Dim buffString() As String
        If armaASCII() Then
            ' The trailing " - " after the last value leaves an empty final entry, which Val turns
            ' into 0.
            buffString = Split(txtASCII.Text, " - ")
            ReDim buff(UBound(buffString))
            For i = 0 To UBound(buffString)
                buff(i) = Val(buffString(i))
            Next
            mandaPuerto(buff)
        End If

    End Sub

    Private Sub frmPrincipal_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        If cargaCOM() = 0 Then
            MsgBox("No hay puertos COM en el sistema. El programa no puede continuar.")
            End
        Else
            ' Selects the last port found, e.g. COM3 when COM1 and COM3 exist.
            cboPuertos.SelectedIndex = cboPuertos.Items.Count - 1
        End If

    End Sub

    Private Sub cmdActualizar_Click(sender As System.Object, e As System.EventArgs) Handles cmdActualizar.Click

        If cargaCOM() = 0 Then
            MsgBox("No hay puertos COM en el sistema. El programa no puede continuar.")
            Me.Close()
        Else
            cboPuertos.SelectedIndex = cboPuertos.Items.Count - 1
        End If

    End Sub

    Private Sub cmdArmaCadena_Click(sender As System.Object, e As System.EventArgs) Handles cmdArmaCadena.Click
        armaASCII()
    End Sub

    Function armaASCII() As Boolean
        Dim lineas() As String
        Dim dato As Byte
        If txtDatos.Text = Nothing Then Return False
        txtASCII.Text = ""
        lineas = txtDatos.Lines
        For i = 0 To UBound(lineas)
            If Mid$(lineas(i), 1, 1) = "." Then
                ' A line starting with "." gives a number kept to its low byte, e.g. ".300" yields
                ' 44.
                dato = Val(Mid$(lineas(i), 2, Len(lineas(i)))) And 255
                txtASCII.AppendText(dato & " - ")
            Else
                For j = 1 To Len(lineas(i))
                    ' Any other line gives each character's code; the line breaks themselves add
                    ' no bytes.
                    dato = Asc(Mid$(lineas(i), j, 1))
                    txtASCII.AppendText(dato & " - ")
                Next
            End If
        Next
        Return True
    End Function

End Class
