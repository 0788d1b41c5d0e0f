Option Explicit On

Imports System.IO
Imports System.Resources

Module Module1
    Public ss As New StaSpreadsheetLib.StaSpreadsheet 'a STATISTICA fájl kezeléséhez szükséges objektum
    ''' <summary>
    ''' Kept apart from ss so a batch run never touches the file open for manual recording.
    ''' </summary>
    Public ss_aut As New StaSpreadsheetLib.StaSpreadsheet 'az automata méréshez szükséges objektum

    ''' <summary>
    ''' C and CV are read up to index nFactors+1, so with these bounds nFactors can be at most 11.
    ''' </summary>
    Public C(12) As Double 'a megsaccolt konstans együtthatókat tároló tömb
    Public CC(12, 12) As Double 'a megsaccolt együtthatókat tároló mátrix
    Public CV(12) As Double 'a megsaccolt hibaszórás konstans együtthatóit tároló tömb
    Public CCV(12, 12) As Double 'a megsaccolt hibaszórás együtthatóit tároló mátrix
    Public Vessző As String 'a gépen használt tizedesvessző/pont tárolása itt történik
    Public RndNum As Double
    Public Y As Double 'a szimulált mérés eredménye
    Public Hiba As Double
    Public Szigma As Double 'a normáleloszlási hiba mezőszórása
    Public nFactors As Short 'a szimulálás faktorainak száma
    Public Lx(), Hx(), Lxt(), Hxt(), X(), xt() As Double 'alsó és felső adatok, transzformációhoz és szimulációhoz használt változók 
    Public BoxCox As Short 'a Box-Cox transzomráció használatát jelző változó
    Public Aut As Short
    Public feltoltve As Boolean 'a konstansok feltöltéséért felelős változó
    Public Nyitva As Boolean 'a statistica fájl nyitásáért felelős változó
    Public Fajlnev As String 'a statisztika fájl neve
    Public aut_error As Boolean 'az automata mérésért felelős változó, igaz, ha helytelen az input fájl
    Public aut_rosszsor As Boolean
    Public torfoly As Short 'ha a felhasználó hozzáírt az eddigi adatokhoz, 1, ha törölte őket, 2

    Public Sub Megnyit()
        Form1.Megnyitas_ablak.InitialDirectory = My.Application.Info.DirectoryPath
        Form1.Megnyitas_ablak.CheckFileExists = False
        Form1.Megnyitas_ablak.FileName = ""

        Form1.Megnyitas_ablak.ShowDialog()
        Fajlnev = Form1.Megnyitas_ablak.FileName

        If Fajlnev = "" Then
            Exit Sub
        End If

        Dim i As Integer

        Try
            If File.Exists(Fajlnev) Then
                'ha a fájl létezik, itt meg kell hagyni a korábbi adatokat, vagy le kell törölni őket
                torfoly = 0
                ' Tor_Foly sets torfoly to 1 to append or 2 to clear; any other value aborts.
                Tor_Foly.ShowDialog()
                If torfoly = 1 Then
                    ss.Open(Fajlnev, True)
                    'Az eddigiekhez hozzáad a fájlhoz pár sort
                    If ss.NumberOfVariables < nFactors + 1 Then
                        ss.AddVariables("a", ss.NumberOfVariables(), nFactors + 1 - ss.NumberOfVariables())
                    End If
                    ' The file always ends in one blank row: Tarol fills it and adds the next one,
                    ' and Bezar deletes it.
                    ss.AddCases(ss.NumberOfCases(), 1)
                ElseIf torfoly = 2 Then
                    ss.Open(Fajlnev, True)
                    ss.DeleteCases(2)
                    ss.DeleteVariables(2)
                    ss.Value(1, 1) = 0
                    'ha lehet nyitni a fájlt, korábbi adat levágása
                    ss.AddVariables("a", 1, nFactors)
                Else
                    MsgBox("Hiba történt a fájl megnyitása során!")
                    Exit Sub
                End If
            Else
                'ha a fájl nem létezik, fájl létrehozása
                ss.Create(1, nFactors + 1)
                ss.SaveAs(Fajlnev)
            End If

            'Változók elnevezése X1-Nfactors ill Eredmeny, és adatfájl létrehozása
            For i = 1 To nFactors
                ss.VariableName(i) = "X" & i
            Next i
            ss.VariableName(nFactors + 1) = "Eredmeny"
            Nyitva = True
            Form1.Button_FOpen.Text = "Fájl bezárása"
            Form1.Label3.Text = "Fájl nyitva:" & Fajlnev
        Catch e As FileLoadException
            MsgBox("A megnyitandó fájl feltehetőleg nyitva van a STATISTICA programban, be kell zárni, hogy megnyitható legyen!")
        End Try

    End Sub

    Public Sub Bezar()
        ' Drop the trailing blank row kept for the next measurement before saving.
        ss.DeleteCases(ss.NumberOfCases())
        ss.Save()
        ss.Close()
        Form1.Button_FOpen.Text = "Fájl megnyitása"
        Form1.Label3.Text = "Fájl létrehozásához kattintson a Fájl megnyitása gombra!"
        Nyitva = False
    End Sub

    'A transzformáció számítása történik itt
    Function TransformX(ByVal X As Double, ByVal Lx As Double, ByVal Hx As Double,
        ByVal Lxt As Double, ByVal Hxt As Double) As Double

        ' Linear map of [Lx, Hx] onto [Lxt, Hxt]; e.g. Lx=10, Hx=20, Lxt=-1, Hxt=1 turns X=15 into
        ' 0. Hx must differ from Lx.
        TransformX = Lxt + (Hxt - Lxt) * (X - Lx) / (Hx - Lx)

    End Function

    Function pontossag_ell(ByVal ertek As Double) As Boolean
        'Ellenőrzi, hogy a 2 tizedesnél több jegyet tartalmaz-e a beírt érték
        'IGAZ, ha nincs benne több tizedes
        Dim minta As Double
        ' Part beyond two decimals, e.g. 1.234 or -1.234 gives 0.4 (False) and 1.25 gives 0 (True).
        minta = Math.Abs(ertek * 100 - Fix(ertek * 100))
        ' Folds rounding results such as 122.99999 back near zero, so they still count as two
        ' decimals.
        If minta > 0.5 Then minta = 1 - minta
        If minta > 0.0001 Then
            pontossag_ell = False
        Else
            pontossag_ell = True
        End If
    End Function

    Public Sub Tarol(ByVal mit As Double)
        Dim i As Integer

        For i = 1 To nFactors
            ss.Value(ss.NumberOfCases(), i) = X(i)
        Next i
        ss.Value(ss.NumberOfCases(), nFactors + 1) = mit

        ' The row just filled stays, and the new blank row becomes the target of the next call.
        ss.AddCases(ss.NumberOfCases(), 1)

    End Sub

    'Itt történik a függvény kiértékelése és visszaadása
    Public Function Fuggveny() As Double
        Dim i, j As Integer
        For i = 1 To nFactors
            xt(i) = TransformX(X(i), Lx(i), Hx(i), Lxt(i), Hxt(i))
        Next i

        ' Full quadratic model over the transformed settings, with CC used only where j <= i; for
        ' two factors Y = C0 + C1x1 + C2x2 + CC11x1² + CC12x1x2 + CC22x2².
        Y = C(0)
        For i = 1 To nFactors
            Y = Y + xt(i) * C(i)
            For j = 1 To i
                Y = Y + xt(i) * xt(j) * CC(j, i)
            Next j
        Next i

        ' The error spread uses the same quadratic form with the CV and CCV coefficients.
        Szigma = CV(0)
        For i = 1 To nFactors
            Szigma = Szigma + xt(i) * CV(i)
            For j = 1 To i
                Szigma = Szigma + xt(i) * xt(j) * CCV(j, i)
            Next j
        Next i
        Hiba = NormDistr(0, Szigma)

        ' The error is applied on the scale chosen by BoxCox: additive, inverse, log or square.
        ' Any other value returns Y with no error.
        Select Case BoxCox
            Case 0
                Y = Y + Hiba
            Case 1
                If Y + Hiba <> 0 Then
                    Y = 1 / (1 / Y + Hiba)
                End If
            Case 2
                ' A negative Y gives NaN from Log.
                Y = Math.Exp(Math.Log(Y) + Hiba)
            Case 3
                Y = Math.Sqrt(Y ^ 2 + Hiba)
        End Select
        ' Y is module-level, so each call overwrites it, as it does Szigma and Hiba.
        Return Y
    End Function

    Function NormDistr(ByVal Mu As Double, ByVal Szigma As Double) As Double
        'A függvény az RndNum-ban kapott véletlenszámot transzformálja normáleloszlásúvá a megadott várható értékkel és szórással
        RndNum = 0
        Dim j As Integer
        For j = 1 To 50
            RndNum = RndNum + Rnd()
        Next
        ' The sum of 50 uniform values in [0,1) has mean 25 and spread Sqrt(50/12), so this makes it
        ' standard normal.
        RndNum = (RndNum - 25) / Math.Sqrt(50 / 12)

        NormDistr = Mu + Szigma * RndNum

    End Function

    Public Function Conv(ByRef Strng As String) As Double

        Dim Str As String = Strng

        ' Brings both separators to the one in Vessző before CDbl, e.g. "1.5" becomes "1,5" when
        ' Vessző is ",". Any other Vessző leaves the text unchanged.
        If Vessző = "." Then
            Str = Replace(Strng, ",", ".")
        End If

        If Vessző = "," Then
            Str = Replace(Strng, ".", ",")
        End If
        Conv = CDbl(Str)

    End Function

    Public Sub MainProc()
        'A szimulálandó kísérlethez tartozó adatok feltöltése az erre létrehozott erőforrásfájlból
        Dim kiserletdata As New ResourceManager("Kistervszimul_2013.kiserlet29", GetType(Module1).Assembly)

        nFactors = CShort(kiserletdata.GetString("nfactors"))
        feltoltve = False
        ' Seeded once from the timer: NormDistr's draws must follow one sequence, not reseed.
        Randomize()

        ReDim Lx(nFactors), Hx(nFactors), Lxt(nFactors), Hxt(nFactors), X(nFactors), xt(nFactors)

        'Annyi sor létrehozása a változó tábla adataihoz, ahányra szükség van, ennyi fog bele menni a StatFájlba is
        Form1.DataTab.Rows.Add(nFactors)

        Try
            Dim i As Integer
            For i = 1 To nFactors
                Lx(i) = Conv(kiserletdata.GetString("Lx" & i))
                Hx(i) = Conv(kiserletdata.GetString("Hx" & i))
                X(i) = Conv(kiserletdata.GetString("X" & i))
                Lxt(i) = Conv(kiserletdata.GetString("LxT" & i))
                Hxt(i) = Conv(kiserletdata.GetString("HxT" & i))

                'Az eredmény tábla feltöltése
                Form1.DataTab(0, i - 1).Value = "X" & i
                Form1.DataTab(3, i - 1).Value = CStr(X(i))
                Form1.DataTab(1, i - 1).Value = CStr(Lx(i))
                Form1.DataTab(2, i - 1).Value = CStr(Hx(i))
            Next i

            Nyitva = False

            'Konstansok feltöltése
            Dim j As Integer
            For j = 0 To nFactors + 1
                C(j) = Conv(kiserletdata.GetString("C" & j))
            Next j

            For i = 1 To nFactors
                For j = 1 To i
                    ' The key joins the indices with no separator, e.g. CC12 for j=1, i=2.
                    CC(j, i) = Conv(kiserletdata.GetString("CC" & j & i))
                Next j
            Next i

            For j = 0 To nFactors + 1
                CV(j) = Conv(kiserletdata.GetString("CV" & j))
            Next j

            For i = 1 To nFactors
                For j = 1 To i
                    CCV(j, i) = Conv(kiserletdata.GetString("CCV" & j & i))
                Next j
            Next i
            BoxCox = CShort(kiserletdata.GetString("BC"))
            Aut = CShort(kiserletdata.GetString("Aut"))
        Catch e As InvalidCastException
            MsgBox("A program nem volt képes betölteni a függvény adatait, lépjen kapcsolatba az oktatóval!" & e.ToString)
            Form1.Close()
        End Try

        feltoltve = True

    End Sub

    Public Sub megnyit_aut(ByVal fname As String)
        'A megadott nevű fájlt megnyitja, és ellenőrzi, hogy az jó-e
        Try
            ss_aut.Open(fname, True)
            ' At least nFactors columns are needed; otherwise the file is closed and flagged. On
            ' success ss_aut stays open for Aut_meres.
            If ss_aut.NumberOfVariables < nFactors Then
                MsgBox("Túl kevés az oszlop a megadott fájlban, nem mindegyik faktor kap eredményt!")
                ss_aut.Close()
                aut_error = True
            End If
        Catch ex As Exception
            MsgBox("A fájl használatban van. Zárja be, és próbálja újra!")
            aut_error = True
        End Try
    End Sub

    Public Sub Aut_meres()
        ' The result column is inserted after column nFactors, so it becomes column nFactors+1, as
        ' written below.
        ss_aut.AddVariables("EREDMENY", nFactors, 1)
        aut_error = False
        Dim i, j As Integer
        Dim aut_yert As Double
        For i = 1 To ss_aut.NumberOfCases()
            Try
                aut_rosszsor = False
                For j = 1 To nFactors
                    X(j) = ss_aut.Value(i, j)
                    ' A setting outside [Lx, Hx] skips the row, leaving its result empty, and
                    ' flags the run.
                    If X(j) < Lx(j) Or X(j) > Hx(j) Then
                        aut_error = True
                        aut_rosszsor = True
                    End If
                Next j
                If aut_rosszsor = False Then
                    ' A result of exactly zero is drawn again.
                    Do
                        aut_yert = Fuggveny()
                    Loop Until aut_yert <> 0
                    ss_aut.Value(i, nFactors + 1) = aut_yert
                End If
            Catch ex As InvalidCastException
                aut_error = True
                MsgBox("Nem értelmezhető számként a " & i & ". sorban lévő beállítás!")
            End Try
        Next i

        ' The batch overwrote the shared X, so restore the manual settings from the table's
        ' current-setting column.
        For j = 1 To nFactors
            X(j) = Conv(Form1.DataTab(3, j - 1).Value)
        Next j


        ' aut_error is never cleared inside the loop, so any number of bad rows gives a single
        ' message after all rows.
        If aut_error = True Then
            MsgBox("Az adatfájl legalább egy olyan mérési beállítást tartalmazott, melyet nem lehetett végrehajtani, vagy üres sorok vannak az adatfájlban!")
        End If

        ss_aut.Save()
        ss_aut.Close()

        MsgBox("A fájl sikeresen elmentve, bezárva!")
    End Sub


End Module
