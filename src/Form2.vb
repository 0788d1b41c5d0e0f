''' <summary>
''' Shows the help window: loading fills HelpText with fixed instructions, and the OK button only
''' closes the window.
''' </summary>
Public Class Form2

    Private Sub Butt_OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Butt_OK.Click
        Me.Close()
    End Sub

    Private Sub Form2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The Hungarian text covers the rules for a factor value (between minimum and maximum, at
        ' most two decimals), the Számol button, opening, appending to, clearing and closing a
        ' data file, and the automatic mode.
        HelpText.Text = "A bemenő adatok táblázatában az egyes faktorok aktuális értéke írható át. Az értéknek a minimum és a maximum közé kell esnie, és legfeljebb két tizedesjegyet tartalmazhat." & Environment.NewLine &
            "A Számol gomb a beállított értékekkel szimulál egy mérést, melynek eredménye A kísérlet eredménye mezőben jelenik meg." & Environment.NewLine &
            "A Fájl megnyitása gombbal adatfájl nyitható meg: új név esetén létrejön, létező fájl esetén a korábbi adatokhoz lehet hozzáírni, vagy törölni lehet azokat. Amíg a fájl nyitva van, minden mérés beállításai és eredménye új sorként kerülnek bele. A Fájl bezárása gomb elmenti és bezárja a fájlt." & Environment.NewLine &
            "Ha a kísérlet engedi, a Váltás automatikus mérési módba gombbal egy kísérleti terv minden sorára egyszerre kérhető eredmény."
        HelpText.SelectionStart = 0
    End Sub

End Class
