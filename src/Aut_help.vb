''' <summary>
''' Help dialog that, on load, fills a text box with Hungarian guidance on the input file's column
''' layout, using the shared nFactors count, and closes when OK is clicked.
''' </summary>
Public Class Aut_help

    Private Sub Butt_OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Butt_OK.Click
        Me.Close()
    End Sub

    Private Sub Aut_help_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The text is rebuilt at each load, so the column count shown matches nFactors when the
        ' dialog opens.
        HelpText.Text = "Az első " & nFactors & " oszlop (variable) tartalmazza a faktorok értékeit." & Environment.NewLine &
            "A legjobb az, ha további oszlopokat nem is tartalmaz a fájl. A mérési eredmények mindenképpen új oszlopba kerülnek, így nem kell üres oszlopot beszúrni a generált tervbe." & Environment.NewLine &
            "Amennyiben nincs elég oszlop a fájlban, akkor már a fájl beolvasása során hibaüzenetet kapunk." & Environment.NewLine &
            "Ha a faktorok beállítása kívül esik a megengedett tartományon, akkor a generálás során kapunk hibaüzenetet, és az eredmény oszlopba nem kerül érték."
        ' Places the caret at the start of the text.
        HelpText.SelectionStart = 0
        ' Puts OK first in the tab order.
        Butt_OK.TabIndex = 0
    End Sub

End Class
