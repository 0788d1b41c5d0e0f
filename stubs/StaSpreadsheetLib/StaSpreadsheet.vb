''' <summary>
''' Stand-in for StaSpreadsheetLib.StaSpreadsheet of a statistics package that can't be had here:
''' a sheet of cases (rows) and variables (columns), both counted from 1, kept in a plain text
''' file: the variable names on the first line, then one case a line, tab-separated, numbers
''' written culture-invariant. While a sheet holds its file, opening that file again fails.
''' </summary>
Public Class StaSpreadsheet
    Private Names As New List(Of String)
    Private Cases As New List(Of List(Of Object))
    Private Held As FileStream

    Public Sub Create(ByVal NumCases As Integer, ByVal NumVariables As Integer)
        Names.Clear()
        Cases.Clear()
        AddVariables("Var", 0, NumVariables)
        AddCases(0, NumCases)
    End Sub

    ''' <summary>The Boolean that callers pass is accepted and has no effect here.</summary>
    Public Sub Open(ByVal FileName As String, ByVal Unused As Boolean)
        Close()
        Held = Hold(FileName, FileMode.Open)
        Dim Lines As New List(Of String)
        Using Reader As New StreamReader(Held, Text.Encoding.UTF8, True, 4096, True)
            Do While Reader.Peek() >= 0
                Lines.Add(Reader.ReadLine())
            Loop
        End Using
        If Lines.Count = 0 Then Exit Sub
        Names.AddRange(Lines(0).Split(ControlChars.Tab))
        For i As Integer = 1 To Lines.Count - 1
            Dim Row As New List(Of Object)
            For Each Cell As String In Lines(i).Split(ControlChars.Tab)
                Dim Number As Double
                If Cell = "" Then
                    Row.Add(Nothing)
                ElseIf Double.TryParse(Cell, NumberStyles.Float, CultureInfo.InvariantCulture, Number) Then
                    Row.Add(Number)
                Else
                    Row.Add(Cell)
                End If
            Next
            Do While Row.Count < Names.Count
                Row.Add(Nothing)
            Loop
            Row.RemoveRange(Names.Count, Row.Count - Names.Count)
            Cases.Add(Row)
        Next
    End Sub

    Public Sub SaveAs(ByVal FileName As String)
        Dim Target As FileStream = Hold(FileName, FileMode.Create)
        If Held IsNot Nothing Then Held.Dispose()
        Held = Target
        Save()
    End Sub

    Public Sub Save()
        Held.SetLength(0)
        Dim Writer As New StreamWriter(Held, New Text.UTF8Encoding(False), 4096, True)
        Writer.WriteLine(String.Join(ControlChars.Tab, Names))
        For Each Row As List(Of Object) In Cases
            Writer.WriteLine(String.Join(ControlChars.Tab, Row.ConvertAll(Function(Cell) Convert.ToString(Cell, CultureInfo.InvariantCulture))))
        Next
        Writer.Dispose()
        Held.Flush()
    End Sub

    Public Sub Close()
        If Held IsNot Nothing Then Held.Dispose()
        Held = Nothing
        Names.Clear()
        Cases.Clear()
    End Sub

    Public ReadOnly Property NumberOfCases As Integer
        Get
            Return Cases.Count
        End Get
    End Property

    Public ReadOnly Property NumberOfVariables As Integer
        Get
            Return Names.Count
        End Get
    End Property

    ''' <summary>Inserts Count empty cases right after case After; those behind move on.</summary>
    Public Sub AddCases(ByVal After As Integer, ByVal Count As Integer)
        For k As Integer = 1 To Count
            Dim Row As New List(Of Object)
            Row.AddRange(New Object(Names.Count - 1) {})
            Cases.Insert(After, Row)
        Next
    End Sub

    ''' <summary>Inserts Count empty variables right after variable After; those behind move on.</summary>
    Public Sub AddVariables(ByVal Name As String, ByVal After As Integer, ByVal Count As Integer)
        For k As Integer = 1 To Count
            Names.Insert(After, Name)
            For Each Row As List(Of Object) In Cases
                Row.Insert(After, Nothing)
            Next
        Next
    End Sub

    ''' <summary>Removes the cases from First to the last.</summary>
    Public Sub DeleteCases(ByVal First As Integer)
        Cases.RemoveRange(First - 1, Cases.Count - First + 1)
    End Sub

    ''' <summary>Removes the variables from First to the last.</summary>
    Public Sub DeleteVariables(ByVal First As Integer)
        Names.RemoveRange(First - 1, Names.Count - First + 1)
        For Each Row As List(Of Object) In Cases
            Row.RemoveRange(First - 1, Row.Count - First + 1)
        Next
    End Sub

    ''' <summary>
    ''' A number for a numeric cell, the text of any other, Nothing for an empty one. A write past
    ''' the last case or variable extends the sheet.
    ''' </summary>
    Public Property Value(ByVal CaseNumber As Integer, ByVal Variable As Integer) As Object
        Get
            Return Cases(CaseNumber - 1)(Variable - 1)
        End Get
        Set(ByVal NewValue As Object)
            If Variable > Names.Count Then AddVariables("Var", Names.Count, Variable - Names.Count)
            If CaseNumber > Cases.Count Then AddCases(Cases.Count, CaseNumber - Cases.Count)
            Cases(CaseNumber - 1)(Variable - 1) = NewValue
        End Set
    End Property

    Public Property VariableName(ByVal Variable As Integer) As String
        Get
            Return Names(Variable - 1)
        End Get
        Set(ByVal NewName As String)
            Names(Variable - 1) = NewName
        End Set
    End Property

    ''' <summary>Opens the file for this sheet alone; a file that another sheet holds gives FileLoadException.</summary>
    Private Shared Function Hold(ByVal FileName As String, ByVal Mode As FileMode) As FileStream
        Try
            Return New FileStream(FileName, Mode, FileAccess.ReadWrite, FileShare.None)
        Catch ex As IOException
            Throw New FileLoadException("The file is in use.", FileName, ex)
        End Try
    End Function
End Class
