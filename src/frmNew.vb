' Creates a new level file from the typed name. TextChanged keeps glbNewFile as the text plus
' ".txt". OK_Button_Click asks before overwriting, resets FileData, writes a one-line header, then
' hands the name to glbFile and closes with OK.
Imports System.IO

Public Class frmNew

    Private Sub frmNew_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        TextBox1.Focus()
    End Sub

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Dim i, nr As Integer
        Dim z As Char
        Dim f, t As String

        ' glbNewFile is set only in TextChanged, so it stays empty while no name is typed.
        If glbNewFile = "" Then
            TextBox1.Focus()
            Exit Sub
        End If

        ' The MsgBox offers only OK or Cancel. OK deletes the old file first, and Cancel leaves it
        ' untouched.
        If Dir(glbNewFile) <> "" Then
            i = MsgBox("File Exist!" & vbNewLine & glbNewFile & vbNewLine & "Overwrite?", vbExclamation + vbOKCancel, glbVer)
            If i = vbOK Then
                Kill(glbNewFile)
            ElseIf i = vbCancel Then
                Exit Sub
            End If
        End If

        ' &HE9 is 233, so this resets all 234 cells of FileData.
        For i = 0 To &HE9
            FileData(i) = &H2E
        Next

        f = Path.GetFileName(glbNewFile)
        nr = Len(f)
        ' Drops the four-character ".txt" added in TextChanged, so "lvl1.txt", of length 8,
        ' becomes "lvl1".
        t = f.Substring(0, nr - 4)

        ' Writes the file checked above; a name with no folder goes to the current directory.
        Using writer As BinaryWriter = New BinaryWriter(File.Open(glbNewFile, FileMode.Create))
            With writer
                nr = Len(t)
                For i = 0 To nr - 1
                    z = t.Chars(i)
                    ' Char writes go through the writer's default UTF-8 encoding, while the Byte
                    ' globals below each write exactly one byte.
                    .Write(z)
                Next i
                .Write(glbSpace)
                .Write(glbSpace)
                .Write(glbSpace)
                .Write(glbB)
                .Write(glbY)
                .Write(glbT)
                .Write(glbE)
                .Write(glbSpace)
                nr = Len(glbClear)
                For i = 0 To nr - 1
                    z = glbClear.Chars(i)
                    .Write(z)
                Next i
                ' CR LF closes the header line.
                .Write(glbCR)
                .Write(glbLF)
                .Close()
            End With
        End Using

        ' glbFile must take the name before clearing TextBox1 empties glbNewFile.
        glbFile = glbNewFile
        TextBox1.Text = ""
        glbNewFile = ""
        DialogResult = System.Windows.Forms.DialogResult.OK
        Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        DialogResult = System.Windows.Forms.DialogResult.Cancel
        Close()
    End Sub

    Private Sub TextBox1_TextChanged(sender As Object, e As EventArgs) Handles TextBox1.TextChanged
        ' An empty box clears glbNewFile, which makes OK refuse to proceed.
        If TextBox1.Text = "" Then glbNewFile = "" Else glbNewFile = TextBox1.Text & ".txt"
    End Sub
End Class
