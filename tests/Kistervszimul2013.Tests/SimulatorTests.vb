''' <summary>What the program does, each through its window as its user does it.</summary>
Public Class SimulatorTests

    <Fact>
    Public Sub StartListsTheExperimentsFactors()
        Dim Main As Form1 = Start()
        ' The factor count comes from the kiserlet29 resource, and the grid must have exactly one
        ' row per factor.
        Dim n As Integer = CInt(Resource("nfactors"))
        Assert.Equal(n, Main.DataTab.Rows.Count)
        For i As Integer = 1 To n
            ' Columns 0 to 3 hold the name X1, X2, …, then that factor's Lx minimum, Hx maximum
            ' and X starting value from the resource.
            Assert.Equal("X" & i, Main.DataTab(0, i - 1).Value)
            Assert.Equal(Resource("Lx" & i), CDbl(Main.DataTab(1, i - 1).Value))
            Assert.Equal(Resource("Hx" & i), CDbl(Main.DataTab(2, i - 1).Value))
            Assert.Equal(Resource("X" & i), CDbl(Main.DataTab(3, i - 1).Value))
        Next
        ' The automatic mode button is enabled exactly when the resource's Aut equals 1.
        Assert.Equal(Resource("Aut") = 1, Main.Butt_GoAuto.Enabled)
    End Sub

    <Fact>
    Public Sub FactorValueIsTakenOnlyWithTwoDecimalsWithinRange()
        Dim Main As Form1 = Start()
        Using Answer As New Answers()
            Main.DataTab(3, 0).Value = "12.25"
            Assert.Equal(12.25, X(1))
            ' Three decimals, one above the maximum, and text are each refused: the cell reverts
            ' to 12.25 and one message box appears, so three are counted in all.
            For Each Refused As String In {"12.345", CStr(Resource("Hx1") + 1), "abc"}
                Main.DataTab(3, 0).Value = Refused
                Assert.Equal(12.25, CDbl(Main.DataTab(3, 0).Value))
                Assert.Equal(12.25, X(1))
            Next
            Assert.Equal(3, Answer.Messages)
        End Using
    End Sub

    <Fact>
    Public Sub CalcShowsTheModelsValueWithNoise()
        Dim Main As Form1 = Start()
        ' Two measurements at the same settings must show different text, since noise is added to
        ' each result.
        Main.Button_Calc.PerformClick()
        Dim First As String = Main.TextBox1.Text
        Main.Button_Calc.PerformClick()
        Assert.NotEqual(First, Main.TextBox1.Text)

        ' With the noise cleared, the shown result must match Model to nine decimals: factor 1 at
        ' its maximum, factor 2 at its minimum, factor 3 at its default.
        NoNoise()
        Main.DataTab(3, 0).Value = CStr(Resource("Hx1"))
        Main.DataTab(3, 1).Value = CStr(Resource("Lx2"))
        Main.Button_Calc.PerformClick()
        ' Model maps each setting linearly from Lx..Hx onto LxT..HxT, so Hx1 codes to HxT1, then
        ' sums the constant, linear and product terms.
        Assert.Equal(Model(Resource("Hx1"), Resource("Lx2"), Resource("X3")), CDbl(Main.TextBox1.Text), 9)

        ' The noise has the spread Szigma.
        Dim Draws As Double() = Enumerable.Range(0, 10000).Select(Function(k) NormDistr(0, 1)).ToArray()
        Dim Mean As Double = Draws.Average()
        ' The standard deviation of 10000 standard normal draws must lie within 0.04 of 1, over
        ' five times its standard error of about 0.007.
        Assert.InRange(Math.Sqrt(Draws.Select(Function(d) (d - Mean) ^ 2).Average()), 0.96, 1.04)
    End Sub

    <Fact>
    Public Sub BoxCoxChoosesTheScaleOfTheResult()
        Start()
        NoNoise()
        ' Lowering C(0) by 1000 makes the noise-free value negative, as the next assert requires.
        C(0) -= 1000
        Dim Additive As Double = Fuggveny()
        Assert.True(Additive < 0)
        BoxCox = 1
        Assert.Equal(Additive, Fuggveny(), 9)
        ' For a negative value, code 2 gives NaN, code 3 the negated value, and an unlisted code
        ' such as 7 the unchanged one, like code 1.
        BoxCox = 2
        Assert.True(Double.IsNaN(Fuggveny()))
        BoxCox = 3
        Assert.Equal(-Additive, Fuggveny(), 9)
        BoxCox = 7
        Assert.Equal(Additive, Fuggveny(), 9)
    End Sub

    <Fact>
    Public Sub NewFileGetsTheSettingsAndResultOfEachMeasurement()
        Dim Main As Form1 = Start()
        ' NewFile without lines only makes a name, so the dialog picks a file that does not exist
        ' yet and no append-or-clear question comes.
        Dim Name As String = NewFile()
        OpenData(Main, Name)
        ' While a file is open the button reads "Fájl bezárása" and the label shows the path, and
        ' a second click closes the file.
        Assert.Equal("Fájl bezárása", Main.Button_FOpen.Text)
        Assert.Contains(Name, Main.Label3.Text)
        Dim Shown As New List(Of Double)
        For Each Setting As String In {"11", "19.5"}
            Main.DataTab(3, 0).Value = Setting
            Main.Button_Calc.PerformClick()
            Shown.Add(CDbl(Main.TextBox1.Text))
        Next
        Main.Button_FOpen.PerformClick()
        Assert.Equal("Fájl megnyitása", Main.Button_FOpen.Text)

        Assert.Equal("X1" & vbTab & "X2" & vbTab & "X3" & vbTab & "Eredmeny", File.ReadLines(Name).First())
        Dim Recorded As String()() = Rows(Name)
        Assert.Equal(2, Recorded.Length)
        For r As Integer = 0 To 1
            ' Each row holds the settings, with only X1 changed by the loop, then the result shown
            ' for that measurement.
            Assert.Equal({Numeric({"11", "19.5"}(r)), Resource("X2"), Resource("X3")}, Recorded(r).Take(3).Select(AddressOf Numeric))
            Assert.Equal(Shown(r), Numeric(Recorded(r)(3)), 9)
        Next
    End Sub

    <Fact>
    Public Sub ExistingFileIsAppendedToOrClearedOrLeftAlone()
        Dim Main As Form1 = Start()
        Dim Earlier As String = "10" & vbTab & "1" & vbTab & "0.5" & vbTab & "42"
        Dim Name As String = NewFile("X1" & vbTab & "X2" & vbTab & "X3" & vbTab & "Eredmeny", Earlier)

        ' Appending keeps the earlier row first and adds one measurement after it.
        Dim Appended As Double = Record(Main, Name, Choice:=1)
        Assert.Equal({Earlier, String.Join(vbTab, Rows(Name)(1))}, Rows(Name).Select(Function(Row) String.Join(vbTab, Row)))
        Assert.Equal(Appended, Numeric(Rows(Name)(1)(3)), 9)

        ' Clearing drops the earlier row, leaving only the new measurement.
        Dim Cleared As Double = Record(Main, Name, Choice:=2)
        Assert.Single(Rows(Name))
        Assert.Equal(Cleared, Numeric(Rows(Name)(0)(3)), 9)

        ' With no choice given, Answers closes the question without a button: one message box, no
        ' file open, and the file stays unchanged.
        Using Answer As New Answers(Main.Megnyitas_ablak, Name)
            Main.Button_FOpen.PerformClick()
            Assert.Equal(1, Answer.Messages)
        End Using
        Assert.False(Nyitva)
        Assert.Single(Rows(Name))
    End Sub

    <Fact>
    Public Sub ExitSavesTheOpenFile()
        Dim Main As Form1 = Start()
        Dim Name As String = NewFile()
        OpenData(Main, Name)
        Main.Button_Calc.PerformClick()
        Dim Shown As Double = CDbl(Main.TextBox1.Text)
        Main.Button_exit.PerformClick()
        Assert.True(Main.IsDisposed)
        Assert.False(Nyitva)
        Assert.Equal(Shown, Numeric(Rows(Name).Single()(3)), 9)
    End Sub

    <Fact>
    Public Sub HelpOpensTheHelpWindow()
        Dim Main As Form1 = Start()
        Main.Button_help.PerformClick()
        Assert.True(Forms.Form2.Visible)
        Assert.Contains("Számol", Forms.Form2.HelpText.Text)
        Forms.Form2.Close()
    End Sub

    <Fact>
    Public Sub PlanGetsResultsWhereItsSettingsLieInRange()
        ' A manual setting typed with the separator that the culture does not use is kept after the run.
        Dim Culture As Globalization.CultureInfo = Globalization.CultureInfo.CurrentCulture
        ' Under de-DE the decimal separator is a comma, so the dot-typed "12.5" must still stand
        ' after the run.
        Globalization.CultureInfo.CurrentCulture = New Globalization.CultureInfo("de-DE")
        Try
            Dim Main As Form1 = Start()
            NoNoise()
            Main.DataTab(3, 0).Value = "12.5"
            ' The first three columns are factor settings; the asserts expect no result for row 3,
            ' with 25 for factor 1, or for row 4, with text.
            Dim Plan As String = NewFile("A" & vbTab & "B" & vbTab & "C" & vbTab & "D",
                "12" & vbTab & "2" & vbTab & "1" & vbTab & "7",
                "20" & vbTab & "5" & vbTab & "2.5" & vbTab & "8",
                "25" & vbTab & "2" & vbTab & "1" & vbTab & "9",
                "abc" & vbTab & "2" & vbTab & "1" & vbTab & "10")
            Main.Butt_GoAuto.PerformClick()
            Dim Auto As Aut_Measure = Forms.Aut_Measure
            Using New Answers(Auto.OpenFile_Aut, Plan)
                Auto.Butt_AutOpen.PerformClick()
            End Using
            Using Answer As New Answers()
                Auto.Butt_MeasStart.PerformClick()
                ' The run must raise three message boxes and then disable the start button.
                Assert.Equal(3, Answer.Messages)
            End Using
            Assert.False(Auto.Butt_MeasStart.Enabled)

            ' An EREDMENY column is inserted after the three factor columns, moving D to the
            ' fifth.
            Assert.Equal("A" & vbTab & "B" & vbTab & "C" & vbTab & "EREDMENY" & vbTab & "D", File.ReadLines(Plan).First())
            Dim Measured As String()() = Rows(Plan)
            ' With noise cleared, each accepted row's result equals Model of its settings.
            Assert.Equal(Model(12, 2, 1), Numeric(Measured(0)(3)), 9)
            Assert.Equal(Model(20, 5, 2.5), Numeric(Measured(1)(3)), 9)
            Assert.Equal({"", ""}, {Measured(2)(3), Measured(3)(3)})
            Assert.Equal({"7", "8", "9", "10"}, Measured.Select(Function(Row) Row(4)))
            Assert.Equal(12.5, X(1))
            Auto.Close()
        Finally
            ' Restoring the culture in Finally keeps later tests on their own culture even when an
            ' assert fails.
            Globalization.CultureInfo.CurrentCulture = Culture
        End Try
    End Sub

    <Fact>
    Public Sub TooFewColumnsOrAFileInUseLeaveStartOff()
        Dim Main As Form1 = Start()
        Main.Butt_GoAuto.PerformClick()
        Dim Auto As Aut_Measure = Forms.Aut_Measure
        Dim Recording As String = NewFile()
        OpenData(Main, Recording)
        ' Two columns are fewer than the three factors, and Recording is held open by the main
        ' window; each is refused with one message box.
        For Each Refused As String In {NewFile("A" & vbTab & "B", "12" & vbTab & "2"), Recording}
            Using Answer As New Answers(Auto.OpenFile_Aut, Refused)
                Auto.Butt_AutOpen.PerformClick()
                Assert.Equal(1, Answer.Messages)
            End Using
            Assert.False(Auto.Butt_MeasStart.Enabled)
        Next
        ' Closing the recording frees the file so that the plan can take it.
        Main.Button_FOpen.PerformClick()

        ' A plan held by the automatic mode is in use for recording too.
        Using New Answers(Auto.OpenFile_Aut, Recording)
            Auto.Butt_AutOpen.PerformClick()
        End Using
        Assert.True(Auto.Butt_MeasStart.Enabled)
        ' Now the plan holds the file, so opening it for recording fails with one message box and
        ' leaves no file open.
        Using Answer As New Answers(Main.Megnyitas_ablak, Recording, Choice:=1)
            Main.Button_FOpen.PerformClick()
            Assert.Equal(1, Answer.Messages)
        End Using
        Assert.False(Nyitva)
        Auto.Close()
    End Sub

    <Fact>
    Public Sub InputFileHelpNamesTheNumberOfFactors()
        Dim Main As Form1 = Start()
        Main.Butt_GoAuto.PerformClick()
        Forms.Aut_Measure.Butt_help.PerformClick()
        ' The input file help must state the resource's factor count in its column rule.
        Assert.Contains("Az első " & Resource("nfactors") & " oszlop", Forms.Aut_help.HelpText.Text)
        Forms.Aut_help.Close()
        Forms.Aut_Measure.Close()
    End Sub
End Class
