' One test for each job of the program, through frmMain as the user works it.
Public Class JobTests

    <Fact>
    Public Sub StartShowsPaletteToolbarAndStatus()
        ' Brick 143 is column 8, row 15 of a palette filled column by column with 16 bricks each,
        ' in 40 by 20 steps from (426, 48). That gives 9 columns for the 144 bricks. The frame
        ' starts 2 pixels up and left of brick 0, whose value 48 is shown.
        WithMain(Sub(Main)
                     Assert.Equal(144, Bricks.Count)
                     Assert.Equal(Colour(Main.ImageList1.Images(143)), Colour(Bricks(143).Image))
                     Assert.Equal(New Point(426 + 8 * 40, 48 + 15 * 20), Bricks(143).Location)
                     Assert.True(Main.btNew.Enabled And Main.btOpen.Enabled And Main.btExit.Enabled)
                     Assert.False(Main.btSave.Enabled Or Main.btGrid.Enabled)
                     Assert.Equal("No File loaded", Main.ToolStripStatusLabel1.Text)
                     Assert.Equal("Brick: 48d / 30h", Main.ToolStripStatusLabel3.Text)
                     Assert.Equal(New Point(424, 46), Main.RectangleShape1.Location)
                 End Sub)
    End Sub

    <Fact>
    Public Sub ClickOnBrickMovesFrameAndShowsValue()
        WithMain(Sub(Main)
                     ' Brick 20 is column 1, row 4 (20 = 1 * 16 + 4), so its frame sits at (466,
                     ' 128) less 2. Its value is 48 + 20 = 68, shown in decimal and hex.
                     Raise(Bricks(20), "OnClick", EventArgs.Empty)
                     Assert.Equal(New Point(466 - 2, 128 - 2), Main.RectangleShape1.Location)
                     Assert.Equal("Brick: 68d / 44h", Main.ToolStripStatusLabel3.Text)

                     ' PictureBox2 selects value 46 (&H2E), the value that fills each cell of a
                     ' new level.
                     Raise(Main.PictureBox2, "OnClick", EventArgs.Empty)
                     Assert.Equal(New Point(377, 346), Main.RectangleShape1.Location)
                     Assert.Equal("Brick: 46d / 2Eh", Main.ToolStripStatusLabel3.Text)
                 End Sub)
    End Sub

    <Fact>
    Public Sub NewWritesEmptyLevelAndKeepsDialogOpenWithoutName()
        WithMain(Sub(Main)
                     Folder()
                     ' Changing a cell before New shows that New resets all 234 cells.
                     FileData(7) = &H40
                     Answer(Sub(Dialog)
                                ' A name typed and erased again is empty too.
                                CType(Dialog, frmNew).TextBox1.Text = "X"
                                CType(Dialog, frmNew).TextBox1.Text = ""
                                Press(Dialog, "OK")
                                ' OK with an empty name leaves frmNew open.
                                Assert.True(Dialog.Visible)
                                CType(Dialog, frmNew).TextBox1.Text = "LEVEL"
                                Press(Dialog, "OK")
                            End Sub)
                     Main.btNew.PerformClick()
                     ' The file holds the name and then the 234 cells of &H2E packed as two runs
                     ' of 117, each &HF5.
                     Assert.Equal("LEVEL   byte $F5, $2E, $F5, $2E" & vbCrLf, File.ReadAllText("LEVEL.txt"))
                     Assert.All(FileData, Sub(Cell) Assert.Equal(&H2E, Cell))
                     Assert.True(Main.PictureBox1.Enabled And Main.btSave.Enabled And Main.btGrid.Enabled)
                     Assert.Equal("File LEVEL.txt is created!", Main.ToolStripStatusLabel1.Text)

                     ' Once more: an empty name, then an existing one, whose overwrite is refused.
                     Raise(Main.PictureBox1, "OnMouseDown", Mouse(0, 0))
                     ' Painting cell 0 with brick 0's value &H30 leaves the level unsaved, so New
                     ' first asks about it in a message box. OK there goes on to frmNew.
                     Answer(Sub(Box)
                                ' Each Answer is set up inside the reply before it, so it is
                                ' already waiting when the click that opens its dialog blocks.
                                Answer(Sub(Dialog)
                                           Press(Dialog, "OK")
                                           Assert.True(Dialog.Visible)
                                           CType(Dialog, frmNew).TextBox1.Text = "LEVEL"
                                           ' OK with the name of an existing file asks about
                                           ' overwriting. Cancel refuses, and frmNew stays open.
                                           Answer(Sub(Exists) Press(Exists, "Cancel"))
                                           Press(Dialog, "OK")
                                           Assert.True(Dialog.Visible)
                                           ' frmNew's cancel button is labelled "Abbrechen".
                                           Press(Dialog, "Abbrechen")
                                       End Sub)
                                Press(Box, "OK")
                            End Sub)
                     Main.btNew.PerformClick()
                     ' Only the first file exists, and the painted cell and the unsaved state are
                     ' kept.
                     Assert.Equal({"LEVEL.txt"}, Directory.GetFiles(".").Select(AddressOf Path.GetFileName))
                     Assert.Equal(&H30, FileData(0))
                     Assert.Equal("File is not saved!", Main.ToolStripStatusLabel1.Text)
                 End Sub)
    End Sub

    <Fact>
    Public Sub OpenReadsPlainEscapedAndRunValues()
        WithMain(Sub(Main)
                     Dim Name = Path.Combine(Folder(), "LVL.txt")
                     File.WriteAllText(Name, "LVL   byte $31, $00, $90, $85, $41" & vbCrLf & "        byte $F5, $2E, $EE, $2E" & vbCrLf)
                     OpenLevel(Main, Name)
                     ' Traced: $31 is plain, $00 $90 is one escaped value, and $85 $41 is five
                     ' copies of $41. Then $F5 $2E and $EE $2E are runs of 117 and 110 cells of
                     ' &H2E, which makes 234 cells across both lines.
                     Assert.Equal({&H31, &H90, &H41, &H41, &H41, &H41, &H41, &H2E}, FileData.Take(8).Select(Function(Cell) CInt(Cell)))
                     Assert.Equal(&H2E, FileData(233))
                     Assert.Equal("IMPACTMAP 1.0 - LVL.txt", Main.Text)
                     Assert.Equal("File LVL.txt is load!", Main.ToolStripStatusLabel1.Text)
                     Assert.True(Main.PictureBox1.Visible And Main.btSave.Enabled)

                     ' A run past the last cell is cut there; a file that ends before 234 cells loads nothing.
                     File.WriteAllText(Name, "LVL   byte $F5, $2E, $F4, $2E, $85, $31")
                     ' Runs of 117 and 116 fill cells 0 to 232, so the run of five &H31 is cut to
                     ' cell 233 alone.
                     OpenLevel(Main, Name)
                     Assert.Equal(&H31, FileData(233))
                     File.WriteAllText(Name, "LVL   byte $31, $32")
                     OpenLevel(Main, Name)
                     ' Two cells are far short of 234, so the map and Save are turned off.
                     Assert.Equal("File LVL.txt is too short!", Main.ToolStripStatusLabel1.Text)
                     Assert.False(Main.PictureBox1.Visible Or Main.btSave.Enabled)
                 End Sub)
    End Sub

    <Fact>
    Public Sub ClickOnMapPaintsCell()
        WithMain(Sub(Main)
                     Folder()
                     NewLevel(Main, "PAINT")
                     Raise(Bricks(20), "OnClick", EventArgs.Empty)
                     ' Each 32x16 square of the map is one cell: the last one is cell 233.
                     Assert.Equal(New Size(416, 288), Main.PictureBox1.Size)
                     ' (415, 287) is the last pixel of column 12 and row 17 in a 13 by 18 grid, so
                     ' it is cell 17 * 13 + 12 = 233. (40, 20) is column 1, row 1, so it is cell
                     ' 14, while its left neighbour, cell 13, keeps &H2E.
                     Raise(Main.PictureBox1, "OnMouseDown", Mouse(415, 287))
                     Raise(Main.PictureBox1, "OnMouseDown", Mouse(40, 20))
                     Assert.Equal(68, FileData(233))
                     Assert.Equal(68, FileData(14))
                     Assert.Equal(&H2E, FileData(13))
                     Assert.Equal("File is not saved!", Main.ToolStripStatusLabel1.Text)
                 End Sub)
    End Sub

    ' Each band's edges; values under 48 are Clear.
    <Theory>
    <InlineData(&H2E, 0, "Clear")>
    <InlineData(47, 0, "Clear")>
    <InlineData(48, 0, "1 Hit")>
    <InlineData(63, 15, "1 Hit")>
    <InlineData(64, 16, "2 Hit's")>
    <InlineData(79, 31, "2 Hit's")>
    <InlineData(80, 32, "3 Hit's")>
    <InlineData(95, 47, "3 Hit's")>
    <InlineData(96, 48, "No Kill")>
    <InlineData(111, 63, "No Kill")>
    <InlineData(112, 64, "B")>
    <InlineData(127, 79, "B")>
    <InlineData(128, 80, "O")>
    <InlineData(143, 95, "O")>
    <InlineData(144, 96, "N")>
    <InlineData(159, 111, "N")>
    <InlineData(160, 112, "U")>
    <InlineData(175, 127, "U")>
    <InlineData(176, 128, "S")>
    <InlineData(191, 143, "S")>
    Public Sub MouseOverMapPreviewsBrickAndKind(Value As Integer, Image As Integer, Kind As String)
        WithMain(Sub(Main)
                     ' x 63 is the last pixel of column 1 and y 32 is in row 2, so the mouse is
                     ' over cell 2 * 13 + 1 = 27. The rows expect image Value - 48 from 48 on and
                     ' image 0 below that, and a new kind every 16 values.
                     FileData(27) = Value
                     Raise(Main.PictureBox1, "OnMouseMove", Mouse(32 + 31, 32))
                     Assert.Equal(Colour(Main.ImageList1.Images(Image)), Colour(Main.PictureBox3.Image))
                     Assert.Equal(Kind, Main.Label11.Text)
                 End Sub)
    End Sub

    <Fact>
    Public Sub MouseDraggedPastMapPreviewsNothing()
        WithMain(Sub(Main)
                     ' y 288 is one pixel past the map's 18 rows of 16, so no cell is under the
                     ' mouse and the kind label stays empty.
                     Raise(Main.PictureBox1, "OnMouseMove", Mouse(0, 288))
                     Assert.Equal("", Main.Label11.Text)
                 End Sub)
    End Sub

    <Fact>
    Public Sub SaveWritesIntoOpenedFile()
        WithMain(Sub(Main)
                     Dim Name = Path.Combine(Folder(), "SAVE.txt")
                     File.WriteAllText(Name, "SAVE   byte $F5, $2E, $F5, $2E" & vbCrLf)
                     ' A second fresh folder becomes the working directory. The empty listing
                     ' later therefore shows that Save wrote to the opened file's own path.
                     Folder()
                     OpenLevel(Main, Name)
                     Raise(Bricks(20), "OnClick", EventArgs.Empty)
                     Raise(Main.PictureBox1, "OnMouseDown", Mouse(0, 0))
                     Raise(Main.PictureBox1, "OnMouseDown", Mouse(415, 287))
                     Main.btSave.PerformClick()
                     ' Traced: cell 0 is $44, runs of 117 and 115 cover cells 1 to 232, and the
                     ' last cell is written as a run of one, $81 $44.
                     Assert.Equal("SAVE   byte $44, $F5, $2E, $F3, $2E, $81, $44" & vbCrLf, File.ReadAllText(Name))
                     Assert.Empty(Directory.GetFiles("."))
                     Assert.Equal("File SAVE.txt is saved!", Main.ToolStripStatusLabel1.Text)

                     ' Clearing first proves that the values come back from the file, not from
                     ' memory.
                     Array.Clear(FileData, 0, 234)
                     OpenLevel(Main, Name)
                     Assert.Equal({&H44, &H2E, &H2E}, {FileData(0), FileData(1), FileData(232)})
                     Assert.Equal(&H44, FileData(233))
                 End Sub)
    End Sub

    <Fact>
    Public Sub GridButtonShowsAndHidesLines()
        WithMain(Sub(Main)
                     Folder()
                     NewLevel(Main, "GRID")
                     Dim Line = Function()
                                    Using Shot As New Bitmap(416, 288)
                                        Main.PictureBox1.DrawToBitmap(Shot, New Rectangle(0, 0, 416, 288))
                                        ' Pixel (31, 8) is the right edge of cell 0, where the
                                        ' grid's vertical line falls. With the grid off it shows
                                        ' image 0, the one drawn for value &H2E.
                                        Return Shot.GetPixel(31, 8).ToArgb()
                                    End Using
                                End Function
                     Main.btGrid.PerformClick()
                     Assert.True(Main.btGrid.Checked)
                     Assert.Equal(Color.DarkGray.ToArgb(), Line())
                     Main.btGrid.PerformClick()
                     Assert.False(Main.btGrid.Checked)
                     Assert.Equal(Colour(Main.ImageList1.Images(0)).ToArgb(), Line())
                 End Sub)
    End Sub

    <Fact>
    Public Sub UnsavedLevelIsKeptOnCancelThenExitEnds()
        WithMain(Sub(Main)
                     Folder()
                     NewLevel(Main, "EXIT")
                     Raise(Main.PictureBox1, "OnMouseDown", Mouse(0, 0))
                     ' Each of the three buttons first asks about the unsaved cell. Cancel leaves
                     ' both the level and the status unchanged.
                     For Each Button In {Main.btExit, Main.btNew, Main.btOpen}
                         Answer(Sub(Box)
                                    Assert.EndsWith("MessageBoxForm", Box.GetType().Name)
                                    Press(Box, "Cancel")
                                End Sub)
                         Button.PerformClick()
                         Assert.Equal(&H30, FileData(0))
                         Assert.Equal("File is not saved!", Main.ToolStripStatusLabel1.Text)
                     Next
                     ' Only frmMain is still open, so each message box has closed.
                     Assert.Single(Application.OpenForms)
                     ' OK on Exit's question goes on to close and dispose frmMain.
                     Answer(Sub(Box) Press(Box, "OK"))
                     Main.btExit.PerformClick()
                     Assert.True(Main.IsDisposed)
                 End Sub)
    End Sub

End Class
