''' <summary>
''' Form for batch measurement from a user-chosen spreadsheet. Opening a file hands it to
''' Module1.megnyit_aut, which reports problems through the shared aut_error flag. The start button
''' is enabled only after a successful open. Module1.Aut_meres then writes results, saves and closes
''' the file, so the form returns to its no-file state.
''' </summary>
Public Class Aut_Measure

    Private Sub Butt_Exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Butt_Exit.Click
        Me.Close()
    End Sub

    Private Sub Aut_Measure_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        File_Name.Text = "Nincs fájl megnyitva!"
        Butt_MeasStart.Enabled = False
    End Sub

    Private Sub Butt_AutOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Butt_AutOpen.Click
        Dim x As String
        ' Cleared first so that cancelling the dialog leaves an empty name and the handler exits.
        OpenFile_Aut.FileName = ""
        OpenFile_Aut.ShowDialog()
        x = OpenFile_Aut.FileName
        If x = "" Then
            Exit Sub
        End If
        File_Name.Text = x
        ' megnyit_aut only ever sets aut_error to True, so it must be reset here or an earlier
        ' failure would block this file.
        aut_error = False
        Module1.megnyit_aut(x)
        If aut_error = True Then
            File_Name.Text = "Nincs fájl megnyitva!"
        Else
            Butt_MeasStart.Enabled = True
        End If
    End Sub

    Private Sub Butt_help_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Butt_help.Click
        Aut_help.Show()
    End Sub

    Private Sub Butt_MeasStart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Butt_MeasStart.Click
        Module1.Aut_meres()
        File_Name.Text = "Nincs fájl megnyitva!"
        ' Aut_meres has already closed the file, so another run needs a fresh open.
        Butt_MeasStart.Enabled = False
    End Sub
End Class
