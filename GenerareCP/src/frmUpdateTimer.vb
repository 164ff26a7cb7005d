''' <summary>
''' Lets the user postpone an update. On load, the combo box gets three delay choices and the first
''' is selected. The first button starts a Windows Forms timer whose interval matches the choice,
''' then hides the form. On the first tick, the timer is stopped, CautaActualizari runs with
''' downloading turned on, and the form closes. The second button closes the form without scheduling
''' anything.
''' </summary>
Public Class frmUpdateTimer

    Private WithEvents timerActualizare As Windows.Forms.Timer


    Private Sub frmUpdateTimer_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        cmbPerioada.Items.Add("Acum")
        cmbPerioada.Items.Add("In 30 min")
        cmbPerioada.Items.Add("Intr-o ora")
        cmbPerioada.SelectedIndex = 0
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        timerActualizare = New Windows.Forms.Timer
        AddHandler timerActualizare.Tick, AddressOf OnTimedEvent
        Select Case cmbPerioada.Text
            Case "Acum" : timerActualizare.Interval = 1
            ' 30 × 60 × 1000 = 1,800,000 ms; the Interval property is in milliseconds, so the
            ' "Acum" case of 1 makes the first tick come almost at once.
            Case "In 30 min" : timerActualizare.Interval = 30 * 60 * 1000
            Case "Intr-o ora" : timerActualizare.Interval = 60 * 60 * 1000
        End Select
        timerActualizare.Start()
        Me.Hide()
    End Sub

    'Runs the update when the chosen interval has elapsed
    Private Sub OnTimedEvent(ByVal source As Object, ByVal e As System.EventArgs)
        timerActualizare.Stop()
        CautaActualizari(True)
        Close()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Close()
    End Sub
End Class
