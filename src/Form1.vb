''' <summary>
''' Counts down to a chosen time, then forces the computer to shut down. The Start button checks the
''' time and toggles the timer, label and picker together. Each tick shows the time left and runs
''' the shutdown once none remains.
''' </summary>
Public Class Form1
    Dim dMin, dSec As String

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Only past days are blocked; an earlier time today is caught by the Start button.
        dtPicker1.MinDate = Today
    End Sub

    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        btStart.Text = "Parar"
        btStart.BackColor = Color.Firebrick
        dMin = DateDiff(DateInterval.Minute, Now, dtPicker1.Value)
        dSec = DateDiff(DateInterval.Second, Now, dtPicker1.Value)

        ' DateDiff counts whole minutes: 10:00:50 to 10:01:10 gives 0 minutes and 20 seconds, so the
        ' last minute is shown in seconds.
        If dMin > 0 Then
            lblRest.Text = "Vou-me desligar dentro de " & dMin & " minutos."
        Else
            lblRest.Text = "Vou-me desligar dentro de " & dSec & " segundos."
        End If

        If Val(dMin) + Val(dSec) <= 0 Then
            Timer1.Enabled = False
            ' The timer is stopped first so later ticks don't start the shutdown again.
            Process.Start("ShutDown", "/f /s /t 0")
        End If

        pig1.Visible = Not pig1.Visible
    End Sub

    Private Sub btStart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btStart.Click
        If DateDiff(DateInterval.Second, Now, dtPicker1.Value) < 0 Then
            MsgBox("Talvez seja melhor seleccionar uma hora futura..." & vbNewLine & "Por favor altere a hora e tente novamente.", MsgBoxStyle.Critical, "Erro!!!")
        Else
            btStart.Text = "Iniciar"
            btStart.BackColor = Color.SteelBlue
            ' These toggles make one button both start and stop the countdown.
            Timer1.Enabled = Not Timer1.Enabled
            lblRest.Visible = Not lblRest.Visible
            dtPicker1.Enabled = Not dtPicker1.Enabled
            pig1.Visible = True
        End If
    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        System.Diagnostics.Process.Start("http://www.sitio.example/")
    End Sub
End Class
