Public Class Tor_Foly

    Private Sub Butt_Folytat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Butt_Folytat.Click
        ' Append to the rows already in the file.
        torfoly = 1
        Me.Close()
    End Sub

    Private Sub Butt_Torol_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Butt_Torol.Click
        ' Clear the rows already in the file.
        torfoly = 2
        Me.Close()
    End Sub

End Class
