''' <summary>
''' Main window event handlers. On load, the code detects the culture's decimal separator, runs
''' MainProc, and enables the automatic-measurement button only when Aut is 1. The calculate button
''' shows a non-zero Fuggveny result and passes it to Tarol while Nyitva is set. Edits to grid
''' column 3 update X only after the precision and bounds checks pass.
''' </summary>
Public Class Form1
    Private Sub Button_exit_Click(sender As System.Object, e As System.EventArgs) Handles Button_exit.Click
        ' Bezar runs before the form closes, so an open state is never left behind.
        If Nyitva Then Bezar()
        Me.Close()
    End Sub

    Private Sub Button_help_Click(sender As System.Object, e As System.EventArgs) Handles Button_help.Click
        Form2.Show()
    End Sub

    Private Sub Button_Calc_Click(sender As System.Object, e As System.EventArgs) Handles Button_Calc.Click
        Dim q As Double
        ' A zero result is discarded and Fuggveny is called again, so only a non-zero value is
        ' shown and stored.
        Do
            q = Fuggveny()
        Loop Until q <> 0

        TextBox1.Text = q
        If Nyitva Then
            Tarol(q)
        End If

    End Sub


    Private Sub Form1_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load
        ' The current culture formats 0.1 (for example as "0,1"), so its second character is the
        ' decimal separator; the button text is then restored.
        Button_exit.Text = CStr(0.1)
        Vessző = Mid(Button_exit.Text, 2, 1)
        Button_exit.Text = "Kilép"
        MainProc()
        If Aut = 1 Then
            Butt_GoAuto.Enabled = True
        Else
            Butt_GoAuto.Enabled = False
        End If
    End Sub

    Private Sub DataTab_CellValueChanged(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataTab.CellValueChanged

        Try
            ' Only column 3 edits are handled, and only once feltoltve is set.
            If e.ColumnIndex = 3 And feltoltve Then
                Dim Ert As Double = Conv(DataTab(e.ColumnIndex, e.RowIndex).Value)

                If Not pontossag_ell(Ert) Then
                    MsgBox("Ezt a faktort nem lehet ilyen pontosan beállítani!", MsgBoxStyle.Exclamation)
                    ' Grid rows are zero-based while X is one-based, so row 0 maps to X(1).
                    DataTab(e.ColumnIndex, e.RowIndex).Value = CStr(X(e.RowIndex + 1))
                Else
                    ' Both bounds are inclusive: with Lx=1 and Hx=5, the value 5 is accepted and
                    ' 5.1 is reverted.
                    If (Ert >= Lx(e.RowIndex + 1) And Ert <= Hx(e.RowIndex + 1)) Then
                        X(e.RowIndex + 1) = Conv(DataTab(e.ColumnIndex, e.RowIndex).Value)
                    Else
                        DataTab(e.ColumnIndex, e.RowIndex).Value = CStr(X(e.RowIndex + 1))
                        MsgBox("Figyelem! A beállítandó értéknek a megadott alsó és felső határ közé kell esnie!", MsgBoxStyle.Exclamation)
                    End If
                End If
            End If

        Catch ex As System.InvalidCastException
            MsgBox("A megadott értéket a program nem tudta számként értelmezni!")
            ' Text that fails conversion is replaced by the last accepted X value.
            DataTab(e.ColumnIndex, e.RowIndex).Value = CStr(X(e.RowIndex + 1))

        End Try


    End Sub

    Private Sub Button_FOpen_Click(sender As System.Object, e As System.EventArgs) Handles Button_FOpen.Click
        ' The same button opens or closes, depending on Nyitva.
        If Nyitva = False Then
            Megnyit()
        Else
            Bezar()
        End If

    End Sub

    Private Sub Butt_GoAuto_Click(sender As System.Object, e As System.EventArgs) Handles Butt_GoAuto.Click
        Aut_Measure.Show()

    End Sub
End Class
