Imports System.Runtime.ExceptionServices

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

' Runs frmMain on a UI thread of its own, as the program shows it, and answers its dialogs the way
' a user does, from the UI thread while they are open.
Module Ui

    ''' <summary>
    ''' Runs Steps on a new STA thread, as WinForms forms and dialogs need, and waits for it. Any
    ''' failure is captured there and rethrown on the test's thread with its stack trace.
    ''' </summary>
    Sub WithMain(Steps As Action(Of frmMain))
        Dim Failure As ExceptionDispatchInfo = Nothing
        Dim Worker As New Threading.Thread(
            Sub()
                Dim Main As frmMain = Nothing
                Try
                    ' Bricks outlives each form, so it is emptied before a new frmMain fills it
                    ' again.
                    Bricks.Clear()
                    Main = New frmMain
                    Main.Show()
                    ' Lets the shown form handle its pending messages before Steps acts on it.
                    Application.DoEvents()
                    Steps(Main)
                Catch Ex As Exception
                    Failure = ExceptionDispatchInfo.Capture(Ex)
                Finally
                    ' glbSaveLevel is shared state, and zeroing it keeps one test's value from
                    ' reaching the next.
                    glbSaveLevel = 0
                    If Main IsNot Nothing Then Main.Dispose()
                End Try
            End Sub)
        Worker.SetApartmentState(Threading.ApartmentState.STA)
        Worker.Start()
        Worker.Join()
        If Failure IsNot Nothing Then Failure.Throw()
    End Sub

    ' A new empty folder, made the working directory.
    Function Folder() As String
        Dim Name = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        Directory.CreateDirectory(Name)
        Directory.SetCurrentDirectory(Name)
        Return Name
    End Function

    ' Calls Reply with the next dialog that opens over frmMain.
    Sub Answer(Reply As Action(Of Form))
        ' A WinForms timer ticks on the UI thread's message loop, which keeps running inside a
        ' modal dialog. The tick therefore reaches a dialog whose opening click has not yet
        ' returned.
        Dim Clock As New Timer With {.Interval = 100}
        AddHandler Clock.Tick,
            Sub()
                ' The newest open form is the dialog. While that is still frmMain, nothing has
                ' opened yet and the clock keeps ticking.
                Dim Dialog = Application.OpenForms(Application.OpenForms.Count - 1)
                If TypeOf Dialog Is frmMain Then Exit Sub
                ' The clock is disposed before Reply because Reply may block in a new modal loop,
                ' where the clock would otherwise tick again.
                Clock.Dispose()
                Reply(Dialog)
            End Sub
        Clock.Start()
    End Sub

    Sub Press(Owner As Control, Text As String)
        For Each Item As Control In Owner.Controls
            ' Also searches nested containers, so buttons inside panels are found.
            If TypeOf Item Is Button AndAlso Item.Text = Text Then CType(Item, Button).PerformClick() : Exit Sub
            If Item.HasChildren Then Press(Item, Text)
        Next
    End Sub

    Sub OpenLevel(Main As frmMain, Name As String)
        Answer(Sub(Dialog)
                   ' Types the file name into the last control whose type is exactly ComboBox,
                   ' skipping subclasses.
                   Dialog.Controls.OfType(Of ComboBox).Last(Function(Box) Box.GetType() Is GetType(ComboBox)).Text = Name
                   Press(Dialog, "Open")
               End Sub)
        Main.btOpen.PerformClick()
    End Sub

    Sub NewLevel(Main As frmMain, Name As String)
        Answer(Sub(Dialog)
                   CType(Dialog, frmNew).TextBox1.Text = Name
                   Press(Dialog, "OK")
               End Sub)
        Main.btNew.PerformClick()
    End Sub

    ' Raises a control's own event, such as OnClick or OnMouseDown.
    Sub Raise(Target As Control, Name As String, Args As EventArgs)
        ' Invokes the protected On method by reflection, so handlers run without real input or
        ' focus.
        GetType(Control).GetMethod(Name, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Target, {Args})
    End Sub

    Function Mouse(X As Integer, Y As Integer) As MouseEventArgs
        Return New MouseEventArgs(MouseButtons.Left, 1, X, Y, 0)
    End Function

    Function Colour(Picture As Image) As Color
        ' One pixel at (8, 8) stands for an image's colour when two images are compared.
        Return CType(Picture, Bitmap).GetPixel(8, 8)
    End Function

End Module
