' Runs a level editor for a 13 by 18 grid of bricks. A palette of 144 brick images, built at load,
' picks the current value glbNr. Clicks on PictureBox1 store that value into FileData, and the
' Paint handler draws every cell from FileData through ImageList1. A cell value is its image index
' plus 48, so values of 47 and below draw as the first image and count as clear. Ofile fills
' FileData by decoding $-prefixed hex values with run-length rules, Sfile writes the output of
' compress() back as text lines of "byte" values, and glbSaveLevel lets the file and closing code
' ask before unsaved edits are lost.
Imports System.IO
Imports System.Windows.Forms

Public Class frmMain
    Private Sub frmMain_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' Set up the Interface

        Dim xLoop, yLoop, Countera As Integer
        Dim NewImage As PictureBox

        ' Make 144 PictureBoxes and put them on the screen
        Countera = 0

        ' The inner loop runs down a column, so a brick's Tag is column * 16 + row; column 2, row
        ' 3 gets Tag 35 at (426 + 80, 48 + 60) = (506, 108), and the 8 px and 4 px gaps leave room
        ' for the selection frame.
        For xLoop = 0 To 8
            For yLoop = 0 To 15
                NewImage = New PictureBox
                NewImage.Tag = Countera
                NewImage.Size = New Size(32, 16)
                NewImage.Location = New Point(426 + (xLoop * 40), 48 + (yLoop * 20))
                NewImage.BorderStyle = BorderStyle.None
                NewImage.Visible = False
                Bricks.Add(NewImage)
                Me.Controls.Add(NewImage)
                AddHandler Bricks(Countera).Click, AddressOf Bricks_Click
                Countera = Countera + 1
            Next yLoop
        Next xLoop

        ' Copy ImageList1 to the screen

        For Countera = 0 To 143
            ' Tag n shows image n, which lets Bricks_Click turn a Tag straight into a brick value.
            Bricks(Countera).Image = ImageList1.Images(Countera)
            Bricks(Countera).Visible = True
        Next Countera

        ' Initialize Global-Variables

        glbNr = &H30
        ' glbSaveLevel 1 marks unsaved edits. A mouse click sets it; saving, opening and creating a
        ' file clear it.
        glbSaveLevel = 0
        glbGrid = 0
        ' These are the character codes Sfile writes into the level text: CR, LF, space, comma, $
        ' and the letters of "byte".
        glbCR = &HD
        glbLF = &HA
        glbSpace = &H20
        glbComma = &H2C
        glbDollar = &H24
        glbB = &H62
        glbY = &H79
        glbT = &H74
        glbE = &H65
        ' Read by Ofile's rules, each $F5 is a run of 245 - 128 = 117 cells of $2E, so the two
        ' pairs fill all 234 cells.
        glbClear = "$F5, $2E, $F5, $2E"
        glbFile = ""
        glbNewFile = ""
        glbVer = "IMPACTMAP 1.0"

        Label11.Text = ""

        ' The map stays hidden and ignores the mouse until Ofile or Nfile succeeds, so no level is
        ' drawn or edited before one is opened or created.
        PictureBox1.Enabled = False
        PictureBox1.Visible = False

        ' The brick value is shown in decimal and as two hex digits; the starting 48 reads "48d /
        ' 30h".
        ToolStripStatusLabel3.Text = "Brick: " & glbNr.ToString & "d / " & glbNr.ToString("X2") & "h"

    End Sub
    Private Sub frmMain_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' Check if File is saved

        Dim result As Integer

        If glbSaveLevel = 1 Then
            result = MsgBox("File not saved!" + vbCrLf + vbCrLf + glbFile + vbCrLf + vbCrLf + "Really Exit?", MsgBoxStyle.Exclamation + MsgBoxStyle.OkCancel, glbVer)
            If result = MsgBoxResult.Cancel Then
                ' Setting e.Cancel keeps the form open. btExit also comes through here, because it
                ' calls Me.Close.
                e.Cancel = True
                Exit Sub
            End If
        End If


    End Sub

    Private Sub PictureBox1_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseDown
        Dim Box As Integer

        ' Cells are 32 by 16 pixels in rows of 13, so the index is row * 13 + column; a click at
        ' (100, 40) gives 2 * 13 + 3 = 29.
        Box = ((e.Y \ 16) * 13) + (e.X \ 32)
        FileData(Box) = glbNr
        PictureBox1.Refresh()

        glbSaveLevel = 1
        ToolStripStatusLabel1.Text = "File is not saved!"

    End Sub


    Private Sub PictureBox1_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseMove
        Dim Box As Integer
        Dim Dbyte As Byte

        ' Draw the Brick-Miniature

        ' While the button is held, moves past the map's edge still come here; they show nothing.
        If e.X < 0 Or e.Y < 0 Or e.X >= PictureBox1.Width Or e.Y >= PictureBox1.Height Then Exit Sub
        Box = ((e.Y \ 16) * 13) + (e.X \ 32)
        Dbyte = FileData(Box)

        ' Each band of 16 values above 47 names one brick kind, and each band subtracts 48 to get
        ' the image index; 82 lands in 80 to 95, reads "3 Hit's" and previews image 34. The tests
        ' only check a lower bound, so they must run from the highest band down.
        If Dbyte > 175 Then
            Dbyte = Dbyte - 48
            Label11.Text = "S"
        ElseIf Dbyte > 159 Then
            Dbyte = Dbyte - 48
            Label11.Text = "U"
        ElseIf Dbyte > 143 Then
            Dbyte = Dbyte - 48
            Label11.Text = "N"
        ElseIf Dbyte > 127 Then
            Dbyte = Dbyte - 48
            Label11.Text = "O"
        ElseIf Dbyte > 111 Then
            Dbyte = Dbyte - 48
            Label11.Text = "B"
        ElseIf Dbyte > 95 Then
            Dbyte = Dbyte - 48
            Label11.Text = "No Kill"
        ElseIf Dbyte > 79 Then
            Dbyte = Dbyte - 48
            Label11.Text = "3 Hit's"
        ElseIf Dbyte > 63 Then
            Dbyte = Dbyte - 48
            Label11.Text = "2 Hit's"
        ElseIf Dbyte > 47 Then
            Dbyte = Dbyte - 48
            Label11.Text = "1 Hit"
        Else
            ' Values of 47 and below, including the $2E chosen through PictureBox2, preview as
            ' image 0.
            Dbyte = 0
            Label11.Text = "Clear"
        End If

        PictureBox3.Image = ImageList1.Images(Dbyte)

    End Sub

    Private Sub PictureBox1_Paint(sender As Object, e As System.Windows.Forms.PaintEventArgs) Handles PictureBox1.Paint
        Dim Graphik As System.Drawing.Graphics
        Dim Counter, xLoop, yLoop As Integer
        Dim NewImage As Image
        Dim Point As Point
        Dim Ibyte As Byte

        Graphik = e.Graphics
        Graphik.SmoothingMode = Drawing2D.SmoothingMode.HighQuality

        ' Draw the Brick-Backgrounds

        Counter = 0

        ' Walks 18 rows of 13 cells in the same row-major order as the mouse handlers, so Counter
        ' matches their Box index; all 234 cells are redrawn on every paint.
        For yLoop = 0 To 17
            For xLoop = 0 To 12
                Point = New Point((xLoop * &H20), (yLoop * &H10))
                Ibyte = FileData(Counter)
                ' Same mapping as the preview: value minus 48 above 47, otherwise image 0.
                If Ibyte > 47 Then
                    Ibyte = Ibyte - 48
                Else
                    Ibyte = 0
                End If

                NewImage = ImageList1.Images(Ibyte)
                Graphik.DrawImage(NewImage, Point)
                Counter = Counter + 1
            Next xLoop
        Next yLoop

        ' Draw the Background-Screen-Grid

        If glbGrid = 1 Then
            ' Lines sit on the last pixel row and column of each cell (15 + 16k and 31 + 32k), so
            ' 17 horizontal and 12 vertical lines fall between the 18 rows and 13 columns, with
            ' none on the outer edge.
            Counter = &HF
            For yLoop = 0 To &H10
                Graphik.DrawLine(Pens.DarkGray, 0, (Counter + (yLoop * 16)), 831, (Counter + (yLoop * 16)))
            Next yLoop

            Counter = &H1F
            For xLoop = 0 To &HB
                Graphik.DrawLine(Pens.DarkGray, (Counter + (xLoop * 32)), 0, (Counter + (xLoop * 32)), 575)
            Next xLoop
        End If

    End Sub

    ' Event-Handlers

    Private Sub Bricks_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim Number As Integer

        ' The Tag set at load is the palette index, so the brick value is Tag + 48; Tag 20 gives
        ' 68, shown as "68d / 44h" and previewed as "2 Hit's".
        Number = CType(sender, PictureBox).Tag

        ' The selection frame is placed 2 px up and left of the brick so that it surrounds the 32
        ' by 16 image.
        RectangleShape1.Location = New Point((Bricks(Number).Location.X - 2), (Bricks(Number).Location.Y - 2))

        glbNr = Number + &H30
        ToolStripStatusLabel3.Text = "Brick: " & glbNr.ToString & "d / " & glbNr.ToString("X2") & "h"

    End Sub

    Private Sub PictureBox2_Click(sender As System.Object, e As System.EventArgs) Handles PictureBox2.Click
        RectangleShape1.Location = New Point((PictureBox2.Location.X - 2), (PictureBox2.Location.Y - 2))

        ' $2E is below 48, so cells set to it draw as image 0 and preview as "Clear"; it is also
        ' the value that glbClear repeats.
        glbNr = &H2E
        ToolStripStatusLabel3.Text = "Brick: " & glbNr.ToString & "d / " & glbNr.ToString("X2") & "h"

    End Sub

    Private Sub btNew_Click(sender As System.Object, e As System.EventArgs) Handles btNew.Click
        Nfile()
    End Sub
    Private Sub btOpen_Click(sender As System.Object, e As System.EventArgs) Handles btOpen.Click
        Ofile()
    End Sub
    Private Sub btSave_Click(sender As System.Object, e As System.EventArgs) Handles btSave.Click
        Sfile()
    End Sub
    Private Sub btExit_Click(sender As System.Object, e As System.EventArgs) Handles btExit.Click
        Me.Close()
    End Sub
    Private Sub btGrid_Click(sender As System.Object, e As System.EventArgs) Handles btGrid.Click
        Grid()
    End Sub


    ' Subs

    Private Sub Grid()

        ' Each toggle repaints so the grid appears or vanishes at once, and keeps the toolbar
        ' button's checked state in step with glbGrid.
        If glbGrid = 0 Then
            glbGrid = 1
            PictureBox1.Refresh()
            btGrid.Checked = True
        Else
            glbGrid = 0
            PictureBox1.Refresh()
            btGrid.Checked = False
        End If

    End Sub

    ''' <summary>
    ''' Writes the level as one text statement: the file name without its last four characters,
    ''' three spaces, "byte ", then each compressed value as $ and two upper-case hex digits.
    ''' compress() must fill CompData and return its used length before the loop reads it.
    ''' </summary>
    Private Sub Sfile()
        Dim MyData As Char
        Dim count, CompSize As Integer
        Dim Dbyte, Ibyte As Byte
        Dim Sign As String
        Dim Name As String
        Dim NewName As String

        Name = Path.GetFileName(glbFile)
        Dbyte = Len(Name)
        ' Drops the last four characters as the extension; a name shorter than four characters
        ' makes Substring throw.
        NewName = Name.Substring(0, Dbyte - 4)
        CompSize = compress()

        ' FileMode.Create replaces any existing file of that name.
        Using writer As BinaryWriter = New BinaryWriter(File.Open(glbFile, FileMode.Create))

            Dbyte = Len(NewName)

            For count = 0 To Dbyte - 1
                MyData = NewName.Chars(count)
                ' BinaryWriter encodes each Char, as UTF-8 by default, so an ASCII name takes one
                ' byte per character.
                writer.Write(MyData)
            Next count

            writer.Write(glbSpace)
            writer.Write(glbSpace)
            writer.Write(glbSpace)
            writer.Write(glbB)
            writer.Write(glbY)
            writer.Write(glbT)
            writer.Write(glbE)
            writer.Write(glbSpace)

            ' Dbyte counts the values on the current line, starting at 1, and reaches 25 after the
            ' 24th value, which ends the line; 30 values give lines of 24 and 6.
            Dbyte = 1
            For count = 0 To CompSize - 1
                Ibyte = CompData(count)
                Sign = Ibyte.ToString("X2")

                ' Write the Number and checks for LF/CR and , [comma]
                writer.Write(glbDollar)
                writer.Write(Sign.Chars(0))
                writer.Write(Sign.Chars(1))

                Dbyte = Dbyte + 1
                ' A continuation line starts with eight spaces and "byte ". No comma follows the
                ' last value on a line, and no new line follows the last value of all.
                If Dbyte = 25 And count <> CompSize - 1 Then
                    writer.Write(glbCR)
                    writer.Write(glbLF)
                    writer.Write(glbSpace)
                    writer.Write(glbSpace)
                    writer.Write(glbSpace)
                    writer.Write(glbSpace)
                    writer.Write(glbSpace)
                    writer.Write(glbSpace)
                    writer.Write(glbSpace)
                    writer.Write(glbSpace)
                    writer.Write(glbB)
                    writer.Write(glbY)
                    writer.Write(glbT)
                    writer.Write(glbE)
                    writer.Write(glbSpace)
                    Dbyte = 1
                Else
                    If count <> CompSize - 1 Then
                        writer.Write(glbComma)
                        writer.Write(glbSpace)
                    End If
                End If

            Next count

            writer.Write(glbCR)
            writer.Write(glbLF)
            writer.Close()

        End Using

        glbSaveLevel = 0
        ToolStripStatusLabel1.Text = "File " & Path.GetFileName(glbFile) & " is saved!"

    End Sub

    ''' <summary>
    ''' Decodes $-prefixed hex pairs into the 234 cells of FileData in order. Every byte that isn't
    ''' $ is skipped: the name, spaces, commas, "byte" and line breaks.
    ''' </summary>
    Private Sub Ofile()
        Dim Ibyte, Dbyte, Nbyte, MaxVal As Byte
        Dim Counter, Multy As Integer
        Dim Result As Integer

        If glbSaveLevel = 1 Then
            Result = MsgBox("File not saved!" + vbCrLf + vbCrLf + glbFile + vbCrLf + vbCrLf + "Open File?", MsgBoxStyle.Exclamation + MsgBoxStyle.OkCancel, glbVer)
            If Result = MsgBoxResult.Cancel Then
                Exit Sub
            End If
        End If

        ' Call the Open-Dialog-Box

        Result = OpenFileDialog1.ShowDialog()        ' Creates Open-File-Dialog 
        ' Cancelling the dialog leaves the current level and glbFile as they were.
        If Result = DialogResult.OK Then             ' If Open is clicked

            glbFile = OpenFileDialog1.FileName

            ' Open the file to read from

            Using reader As BinaryReader = New BinaryReader(File.Open(glbFile, FileMode.Open, FileAccess.Read))
                ' Counter is the next cell to fill, and FileData is overwritten in place from cell
                ' 0.
                Counter = 0

                Try
                    Do
                        Ibyte = reader.ReadByte

                        If Ibyte = glbDollar Then
                            Dbyte = reader.ReadByte
                            Nbyte = reader.ReadByte
                            ' getByte receives the two characters after the $, and the rules below
                            ' act on its result.
                            Ibyte = getByte(Dbyte, Nbyte)

                            ' Is Byte = 0 then read until 36 ($-Sign) and write in the FileData


                            If Ibyte = 0 Then
                                ' A value of 0 is an escape: the next $ value is stored as it
                                ' stands, so a single cell can hold 128 or more; "$00, $A5" stores
                                ' one cell of $A5.
                                Do
                                    Ibyte = reader.ReadByte
                                    If Ibyte = glbDollar Then
                                        Dbyte = reader.ReadByte
                                        Nbyte = reader.ReadByte
                                        Ibyte = getByte(Dbyte, Nbyte)
                                        FileData(Counter) = Ibyte
                                        Counter = Counter + 1
                                        Exit Do
                                    End If
                                Loop

                                ' If Byte < 128 Copy Byte

                            ElseIf Ibyte < 128 Then
                                FileData(Counter) = Ibyte
                                Counter = Counter + 1

                                ' If Byte > 128 then Multiply

                            ElseIf Ibyte > 128 Then
                                ' Above 128 the value starts a run of value - 128 copies of the
                                ' next $ value, so "$83, $31" writes three cells of $31. A value
                                ' of exactly 128 stores nothing.
                                MaxVal = Ibyte - 128
                                Do
                                    Ibyte = reader.ReadByte
                                    If Ibyte = glbDollar Then
                                        Dbyte = reader.ReadByte
                                        Nbyte = reader.ReadByte
                                        Ibyte = getByte(Dbyte, Nbyte)
                                        For Multy = 1 To MaxVal
                                            ' A run that steps past the last cell is cut there.
                                            If Counter = 234 Then Exit For
                                            FileData(Counter) = Ibyte
                                            Counter = Counter + 1
                                        Next Multy
                                        Exit Do
                                    End If
                                Loop
                            End If
                        End If

                        ' Exit due to Filesize (13 * 18 = 234 BYTE)

                        If Counter = 234 Then
                            ' Reading stops once 234 cells are filled, and any text after that is
                            ' left unread.
                            Exit Do
                        End If

                    Loop
                Catch ex As EndOfStreamException
                    ' The file ends before its 234 cells: nothing is loaded, and the editor is locked
                    ' until a level is opened or created.
                    Me.Text = glbVer
                    btSave.Enabled = False
                    btGrid.Enabled = False
                    PictureBox1.Enabled = False
                    PictureBox1.Visible = False
                    glbSaveLevel = 0
                    ToolStripStatusLabel1.Text = "File " & Path.GetFileName(glbFile) & " is too short!"
                    Exit Sub
                End Try

            End Using

            Me.Text = glbVer & " - " & Path.GetFileName(glbFile)
            btSave.Enabled = True
            btGrid.Enabled = True
            PictureBox1.Enabled = True
            PictureBox1.Visible = True
            PictureBox1.Refresh()
            glbSaveLevel = 0

            ToolStripStatusLabel1.Text = "File " & Path.GetFileName(glbFile) & " is load!"

        End If

    End Sub

    Private Sub Nfile()
        Dim Result As Integer

        ' First, check if File is saved.

        If glbSaveLevel = 1 Then
            Result = MsgBox("File not saved!" + vbCrLf + vbCrLf + glbFile + vbCrLf + vbCrLf + "New File?", MsgBoxStyle.Exclamation + MsgBoxStyle.OkCancel, glbVer)
            If Result = MsgBoxResult.Cancel Then
                Exit Sub
            End If
        End If

        ' Call the New-File-Dialog-Box

        ' The editor is unlocked only when the dialog was left with OK; Cancel changes nothing.
        If frmNew.ShowDialog(Me) = DialogResult.OK Then
            ' Unlike Ofile, the title and status show glbFile as it stands instead of through
            ' Path.GetFileName.
            Me.Text = glbVer & " - " & glbFile
            btSave.Enabled = True
            btGrid.Enabled = True
            PictureBox1.Enabled = True
            PictureBox1.Visible = True
            PictureBox1.Refresh()
            glbSaveLevel = 0

            ToolStripStatusLabel1.Text = "File " & glbFile & " is created!"

        End If

    End Sub

    Private Sub Label5_Click(sender As System.Object, e As System.EventArgs) Handles Label5.Click

    End Sub

    Private Sub Label8_Click(sender As System.Object, e As System.EventArgs) Handles Label8.Click

    End Sub
End Class
