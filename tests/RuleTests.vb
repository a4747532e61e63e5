' The rules that saving and opening rest on: compress's packed form and the lines Sfile writes.
Public Class RuleTests

    ''' <summary>
    ''' Fills the first cells from the arguments and the rest with &amp;H2E. It then lists, as
    ''' two-digit hex, the number of CompData bytes that compress returns.
    ''' </summary>
    Private Function Pack(ParamArray Cells As Integer()) As String
        Dim Count As Integer
        For Count = 0 To 233
            FileData(Count) = If(Count < Cells.Length, Cells(Count), &H2E)
        Next
        Count = compress()
        Return String.Join(" ", CompData.Take(Count).Select(Function(Value) Value.ToString("X2")))
    End Function

    <Fact>
    Public Sub CompressWritesPlainEscapedPairsAndRuns()
        ' In these forms, &H80 plus n repeats the next value n times, up to &H75 (117): F5 2E F1
        ' 2E covers the 230 trailing cells. &H90 is escaped with 00, and a pair of equal values
        ' stays plain.
        Assert.Equal("31 83 32 F5 2E F1 2E", Pack(&H31, &H32, &H32, &H32))
        Assert.Equal("00 90 F5 2E F4 2E", Pack(&H90))
        Assert.Equal("40 40 F5 2E F3 2E", Pack(&H40, &H40))
        Assert.Equal("8A 2E 82 90 F5 2E E9 2E", Pack(&H2E, &H2E, &H2E, &H2E, &H2E, &H2E, &H2E, &H2E, &H2E, &H2E, &H90, &H90))
        Assert.Equal("F5 2E F5 2E", Pack())
    End Sub

    <Fact>
    Public Sub CompressHoldsLongestPackedForm()
        ' Alternating &H90 and &H91 leaves no runs and escapes every value, so each cell takes two
        ' bytes: 234 * 2 = 468.
        Assert.Equal(468, Pack(Enumerable.Range(0, 234).Select(Function(Cell) &H90 + Cell Mod 2).ToArray()).Split(" "c).Length)
    End Sub

    <Fact>
    Public Sub SaveWritesLinesOf24ValuesThatOpenReadsBack()
        WithMain(Sub(Main)
                     Dim Name = Path.Combine(Folder(), "BUSY.txt")
                     NewLevel(Main, "BUSY")
                     Dim Level = Enumerable.Range(0, 234).Select(Function(Cell) CByte(If(Cell = 10 Or Cell = 11, &H90, &H30 + Cell Mod 2))).ToArray()
                     Level.CopyTo(FileData, 0)
                     Main.btSave.PerformClick()

                     Dim Lines = File.ReadAllText(Name).Split({vbCrLf}, StringSplitOptions.None)
                     ' The first line carries the name and later lines start with eight spaces.
                     ' The text ends with CrLf, which leaves an empty last piece.
                     Assert.Equal({"BUSY   byte $30, $31", "        byte $30, $31", ""}, {Lines(0).Substring(0, 20), Lines(1).Substring(0, 21), Lines.Last()})
                     Assert.All(Lines.Take(9), Sub(Line) Assert.Equal(24, Line.Split("$"c).Length - 1))
                     ' Nine full lines hold 216 values, so the tenth holds the remaining 19 of
                     ' 235.
                     Assert.Equal(235 - 9 * 24, Lines(9).Split("$"c).Length - 1)
                     Assert.All(Lines, Sub(Line) Assert.False(Line.EndsWith(",")))

                     Array.Clear(FileData, 0, 234)
                     OpenLevel(Main, Name)
                     ' Saving and then opening must give back every cell unchanged.
                     Assert.Equal(Level, FileData)
                 End Sub)
    End Sub

End Class
