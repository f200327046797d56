Partial Public Class CableCurrentForm
    Inherits System.Windows.Forms.Form

    Private Sub cmdVykon_Click(sender As Object, e As EventArgs) Handles cmdVykon.Click

        Try
            barvatlacitek()
            cmdVykon.BackColor = Color.Yellow

            ' Cleared first so a failed calculation leaves no old result on screen.
            ResultLabel.Visible = False
            ResultLabel.Text = ""
            PowerInLabel.Visible = False
            PowerInLabel.Text = ""

            Call CableCalculation.SetPowerBreakerFactor()
            If cmbIz.Text = "G" Then
                Call CableCalculation.PJPTeploG()
            Else
                Call CableCalculation.PJPTeplo()
            End If
            ' Multiplying by 1 turns the label text into a number; non-numeric text throws and is
            ' reported by the Catch. pubPJPTeplo is an offset from the 30 °C reference (0 there),
            ' so it is added: at 40 °C (0.9 + 0.05) * 20 = 19.
            CableCalculation.PermissibleInput = (CableCalculation.PowerBreakerFactor + CableCalculation.pubPJPTeplo) * (1 * AllowableCurrentLabel.Text)
            ' The result never exceeds the allowable current, so (1 + 0.1) * 20 = 22 is cut to 20.
            If CableCalculation.PermissibleInput > 1 * AllowableCurrentLabel.Text Then
                CableCalculation.PermissibleInput = AllowableCurrentLabel.Text
            End If
            CableCalculation.PermissibleInput = Format(Val(CableCalculation.PermissibleInput), "0.0")
            ResultLabel.Text = "Ir = " & CableCalculation.PermissibleInput & " A"
            TimBar.Enabled = True

        Catch
            MsgBox("Došlo k neočekávané chybě č. " & Err.Number, MsgBoxStyle.Critical, "Chyba")
        End Try

    End Sub

End Class
