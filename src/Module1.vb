Module Module1

    Public Bricks As New List(Of PictureBox)

    Public FileData(233) As Byte
    ' Each lone value above &H6F takes two bytes, so 234 cells pack to at most 468 bytes.
    Public CompData(467) As Byte

    Public glbVer, glbFile, glbNewFile, glbClear As String
    Public glbNr As Byte
    Public glbSaveLevel, glbGrid As Integer
    Public glbCR, glbLF, glbSpace, glbDollar, glbB, glbY, glbT, glbE, glbComma As Byte

    ''' <summary>
    ''' Turns two uppercase hex digit characters into one byte; the extra 7 bridges the gap between
    ''' '9' and 'A'. Example "3F": 51-48=3, 70-48-7=15, giving &amp;H3F.
    ''' </summary>
    Public Function getByte(ByVal h As Byte, ByVal l As Byte) As Byte
        Dim nh, nl As Byte
        nh = h - 48
        If nh > 9 Then nh = nh - 7
        nl = l - 48
        If nl > 9 Then nl = nl - 7
        getByte = nh * 16 + nl
    End Function

    ''' <summary>
    ''' Packs the 234 bytes of FileData into CompData and returns the packed length. A run of three
    ''' or more becomes &amp;H80 plus its length, then the byte.
    ''' </summary>
    Public Function compress() As Integer
        Dim cur, temp As Byte
        Dim nr As Integer
        Dim idxSource, idxTemp As Integer

        idxTemp = 0

        idxSource = 0
        temp = FileData(idxSource)
        idxSource = idxSource + 1

        nr = 1

        Do
            If idxSource = 234 Then Exit Do
            cur = FileData(idxSource)
            idxSource = idxSource + 1

            ' Runs stop at 117, so the count byte &H80+117=&HF5 still fits in a byte. A pair above
            ' &H6F is written as a run of two, so neither value is read as a count byte.
            If (cur <> temp) Or (nr = 117) Then

                'save
                If nr = 1 Then
                    ' A lone byte above &H6F gets a leading 0 so it is not read as a count byte.
                    If temp > &H6F Then
                        CompData(idxTemp) = 0
                        idxTemp = idxTemp + 1
                        CompData(idxTemp) = temp
                        idxTemp = idxTemp + 1
                    Else
                        CompData(idxTemp) = temp
                        idxTemp = idxTemp + 1
                    End If
                    nr = 0
                ElseIf nr = 2 And temp <= &H6F Then
                    CompData(idxTemp) = temp
                    idxTemp = idxTemp + 1
                    CompData(idxTemp) = temp
                    idxTemp = idxTemp + 1
                    nr = 0
                Else
                    CompData(idxTemp) = &H80 + nr
                    idxTemp = idxTemp + 1
                    CompData(idxTemp) = temp
                    idxTemp = idxTemp + 1
                    nr = 0
                End If
            End If

            temp = cur
            nr = nr + 1

        Loop

        'save
        If nr <> 0 Then
            CompData(idxTemp) = &H80 + nr
            idxTemp = idxTemp + 1
            CompData(idxTemp) = temp
            idxTemp = idxTemp + 1
        End If

        compress = idxTemp

    End Function

End Module
