<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Public Class Form1Tests

    <Fact>
    Public Sub TheProgramOpensForm1()
        ' Invoking the entry point with an empty argument array starts the program; Showing
        ' records the title of its new window and closes it, which lets the call return.
        Dim Titles = Showing(Sub() GetType(SyteVel.Form1).Assembly.EntryPoint.Invoke(Nothing, {New String() {}}))
        Using Designed As New SyteVel.Form1
            ' A single title equal to a fresh Form1's caption shows that exactly one window,
            ' Form1, was opened.
            Assert.Equal({Designed.Text}, Titles)
        End Using
    End Sub

    <Fact>
    Public Sub SelectDbPutsTheChosenPathOnOkAndKeepsItOnCancel()
        Dim Path As String = NewDatabase()
        Using Form As SyteVel.Form1 = ShownForm1()
            Dim Dialog = CType(GetType(SyteVel.Form1).GetProperty("ofdDB", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(Form), OpenFileDialog)
            Dim Shown = Press(Form, "btnBrowse", Sub(Window)
                                                     ' The exact type check skips ComboBox subclasses, so
                                                     ' the path goes into the dialog's editable name box
                                                     ' before Open is clicked.
                                                     Window.Controls.OfType(Of ComboBox).First(Function(Box) Box.GetType() Is GetType(ComboBox) AndAlso Box.DropDownStyle = ComboBoxStyle.DropDown).Text = Path
                                                     Window.Controls.OfType(Of Button).First(Function(Button) Button.Text = "Open").PerformClick()
                                                 End Sub)
            Assert.Equal({"Open Access Database File"}, Shown)
            Assert.Equal("Access Database|*.mdb;*.accdb", Dialog.Filter)
            Assert.Equal(Path, Form.Controls("txtDB").Text)

            ' Cancelling leaves txtDB at the path chosen before.
            Shown = Press(Form, "btnBrowse", Sub(Window) Window.Controls.OfType(Of Button).First(Function(Button) Button.Text = "Cancel").PerformClick())
            Assert.Equal({"Open Access Database File"}, Shown)
            Assert.Equal(Path, Form.Controls("txtDB").Text)
        End Using
        IO.File.Delete(Path)
    End Sub

End Class
