''' <summary>
''' Connects the form's controls to shared routines and state: loading runs StartManga and then
''' selects the first combo entry, which fires SearchManga. The button sets nextStep, the timer
''' blinks the current cel, and closing the form ends the whole program.
''' </summary>
Public Class Form1

    Private Sub Form1_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        End
    End Sub

    Private Sub Form1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        StartManga()
        ' This runs after StartManga; changing the index from none to 0 raises
        ' SelectedIndexChanged, so the first entry is searched at startup.
        ComboBox1.SelectedIndex = 0
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        nextStep = True
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' Each tick flips visibility, so the cel at AnimeCelNo blinks at the timer's interval.
        Cel(AnimeCelNo).Visible = Not Cel(AnimeCelNo).Visible
    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        SearchManga(ComboBox1.Text)
    End Sub

End Class
