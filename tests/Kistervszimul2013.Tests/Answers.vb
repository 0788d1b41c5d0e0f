Imports System.Globalization
Imports System.Resources

''' <summary>
''' Answers the modal windows that the program opens while a test runs, as its user would: a file
''' dialog gets FileName, Tor_Foly gets the button of Choice (1 append, 2 clear, other: closed),
''' and each message box is counted and closed.
''' </summary>
Friend Class Answers
    Implements IDisposable

    Public Messages As Integer
    Private ReadOnly Dialog As FileDialog, FileName As String, Choice As Integer
    Private WithEvents Clock As New Timer With {.Interval = 50}

    Public Sub New(Optional ByVal Dialog As FileDialog = Nothing, Optional ByVal FileName As String = "", Optional ByVal Choice As Integer = 0)
        Me.Dialog = Dialog
        Me.FileName = FileName
        Me.Choice = Choice
        Clock.Start()
    End Sub

    Private Sub Clock_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Clock.Tick
        For Each Open As Form In Application.OpenForms.Cast(Of Form)().Where(Function(F) F.Modal).ToArray()
            If TypeOf Open Is Tor_Foly AndAlso Choice = 1 Then
                DirectCast(Open, Tor_Foly).Butt_Folytat.PerformClick()
            ElseIf TypeOf Open Is Tor_Foly AndAlso Choice = 2 Then
                DirectCast(Open, Tor_Foly).Butt_Torol.PerformClick()
            Else
                If Open.GetType().Name = "MessageBoxForm" Then Messages += 1
                If Open.GetType().Name = "DialogForm" Then Dialog.FileName = FileName
                Open.Close()
            End If
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Clock.Dispose()
    End Sub
End Class

Friend Module Program
    Public ReadOnly Property Forms As Global.Kistervszimul_2013.My.MyProject.MyForms
        Get
            Return Global.Kistervszimul_2013.My.MyProject.Forms
        End Get
    End Property

    ''' <summary>Starts the main window anew, as the program does, with no data file left open.</summary>
    Public Function Start() As Form1
        ss.Close()
        ss_aut.Close()
        Nyitva = False
        Forms.Form1 = Nothing
        Forms.Form1.Show()
        Return Forms.Form1
    End Function

    Public Function Resource(ByVal Key As String) As Double
        Return Double.Parse(New ResourceManager("Kistervszimul_2013.kiserlet29", GetType(Form1).Assembly).GetString(Key), CultureInfo.InvariantCulture)
    End Function

    ''' <summary>The experiment's quadratic model, without noise, computed from the resource.</summary>
    Public Function Model(ByVal ParamArray Settings() As Double) As Double
        Dim Coded(Settings.Length) As Double
        Dim Result As Double = Resource("C0")
        For i As Integer = 1 To Settings.Length
            Coded(i) = Resource("LxT" & i) + (Resource("HxT" & i) - Resource("LxT" & i)) * (Settings(i - 1) - Resource("Lx" & i)) / (Resource("Hx" & i) - Resource("Lx" & i))
            Result += Resource("C" & i) * Coded(i)
            For j As Integer = 1 To i
                Result += Resource("CC" & j & i) * Coded(i) * Coded(j)
            Next
        Next
        Return Result
    End Function

    Public Sub NoNoise()
        Array.Clear(CV, 0, CV.Length)
        Array.Clear(CCV, 0, CCV.Length)
    End Sub

    Public Function NewFile(ByVal ParamArray Lines() As String) As String
        Dim Name As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString() & ".sta")
        If Lines.Length > 0 Then File.WriteAllLines(Name, Lines)
        Return Name
    End Function

    ''' <summary>The data file's rows below its names, split into cells.</summary>
    Public Function Rows(ByVal Name As String) As String()()
        Return File.ReadAllLines(Name).Skip(1).Select(Function(Line) Line.Split(ControlChars.Tab)).ToArray()
    End Function

    Public Function Numeric(ByVal Cell As String) As Double
        Return Double.Parse(Cell, CultureInfo.InvariantCulture)
    End Function

    ''' <summary>Chooses Name with "Fájl megnyitása"; an existing file gets the Tor_Foly button of Choice.</summary>
    Public Sub OpenData(ByVal Main As Form1, ByVal Name As String, Optional ByVal Choice As Integer = 0)
        Using New Answers(Main.Megnyitas_ablak, Name, Choice)
            Main.Button_FOpen.PerformClick()
        End Using
    End Sub

    ''' <summary>Opens Name, measures once and closes it; gives the result shown.</summary>
    Public Function Record(ByVal Main As Form1, ByVal Name As String, ByVal Choice As Integer) As Double
        OpenData(Main, Name, Choice)
        Main.Button_Calc.PerformClick()
        Main.Button_FOpen.PerformClick()
        Return CDbl(Main.TextBox1.Text)
    End Function
End Module
