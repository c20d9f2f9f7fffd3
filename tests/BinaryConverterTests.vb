'Drives the form as a user does: choose the conversion, fill the text box, press a button, read
'the list box. Jobs that end only in a MsgBox or InputBox are tried by hand (see README.md).
Public Class BinaryConverterTests

    Private Shared Function Shown() As BinaryConverter
        Dim form As New BinaryConverter()
        form.Show() 'PerformClick acts only on a shown form.
        Return form
    End Function

    Private Shared Function Convert(toDecimal As Boolean, input As String) As String()
        Using form = Shown()
            form.RadioBtnDecimal.Checked = toDecimal
            form.RadioBtnBinary.Checked = Not toDecimal
            form.txtInput.Text = input
            form.btnStart.PerformClick()
            Return form.ListBoxResult.Items.Cast(Of String)().ToArray()
        End Using
    End Function

    ''' <summary>
    ''' Calls the protected OnKeyPress on the text box through reflection, so the form's KeyPress
    ''' handlers run as they would for a real key. The result is True when no handler set Handled,
    ''' meaning the key would reach the text box.
    ''' </summary>
    Private Shared Function Typed(form As BinaryConverter, key As Char) As Boolean
        Dim e As New KeyPressEventArgs(key)
        GetType(Control).GetMethod("OnKeyPress", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(form.txtInput, {e})
        Return Not e.Handled
    End Function

    'Answers the next InputBox as a user does: types the text and presses OK.
    Private Shared Sub Answer(text As String)
        ' Call this before the action that opens the InputBox: the box is modal and blocks the
        ' test, but this Windows Forms timer still ticks inside the box's message loop, every 100
        ' ms.
        Dim timer As New Timer With {.Interval = 100}
        AddHandler timer.Tick, Sub()
                                   Dim box = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(f) TypeOf f IsNot BinaryConverter)
                                   ' Until the box appears, the timer keeps running and tries
                                   ' again on the next tick.
                                   If box Is Nothing Then Return
                                   ' Disposing the timer stops further ticks, so only one box is
                                   ' answered.
                                   timer.Dispose()
                                   box.Controls.OfType(Of TextBox)().Single().Text = text
                                   box.Controls.OfType(Of Button)().Single(Function(b) b.Text = "OK").PerformClick()
                               End Sub
        timer.Start()
    End Sub

    <Fact>
    Public Sub StartOpensTheConverterWindowAsMainForm()
        ' Application.Idle fires once the message loop is running. Closing the first open form,
        ' the main form, ends Run, so the test can go on.
        Dim started As Form = Nothing
        Dim closeWhenShown As EventHandler = Sub()
                                                 If started Is Nothing AndAlso Application.OpenForms.Count > 0 Then
                                                     started = Application.OpenForms(0)
                                                     started.Close()
                                                 End If
                                             End Sub
        AddHandler Application.Idle, closeWhenShown
        Try
            ' Starts the project's application framework with no command-line arguments. It blocks
            ' until the main form closes.
            Global.BinaryConverter.My.MyProject.Application.Run(New String() {})
        Finally
            ' Removed in Finally so that later tests' forms are not closed by this handler.
            RemoveHandler Application.Idle, closeWhenShown
        End Try
        Assert.IsType(Of BinaryConverter)(started)
    End Sub

    <Fact>
    Public Sub ConvertToBinaryListsEachPlaceValueThenTheByte()
        ' 130 is 128 + 2. That gives eight place-value lines, from 128 down to 1, followed by the
        ' original-number line and the final-byte line.
        Dim lines = Convert(False, "130")
        Assert.Equal(10, lines.Length)
        Assert.StartsWith("Your number contains 1   128.", lines(0))
        Assert.StartsWith("Your number contains 0   64.", lines(1))
        ' Index 6 is place value 2. By then seven bits are built: 1, then five 0s, then 1.
        Assert.EndsWith("Your byte is now: 1000001", lines(6))
        Assert.StartsWith("Your number contains 0   1.", lines(7))
        Assert.Equal("Your original number was: 130", lines(8))
        Assert.Equal("Here is your final byte: 10000010", lines(9))
    End Sub

    <Fact>
    Public Sub ConvertToDecimalAddsThePlaceValueOfEachOne()
        ' 00000101 is 4 + 1 = 5. Index 5 is place value 4, counting down from 128 at index 0.
        Dim lines = Convert(True, "00000101")
        Assert.Equal(10, lines.Length)
        Assert.Equal("Your number contains 0   128. Nothing will be added. We now get : 0", lines(0))
        Assert.Equal("Your number contains 1   4. Adding that to your number we get: 4", lines(5))
        Assert.Equal("Your number contains 1   1. Adding that to your number we get: 5", lines(7))
        Assert.Equal("Your original byte was: 00000101", lines(8))
        Assert.Equal("Here is your final number: 5", lines(9))
        Answer("00000011") 'A letter in eight characters is asked again, not read.
        ' Answer must come before Convert, because the box opens inside the click. 00000011 gives
        ' 3.
        Assert.Equal("Here is your final number: 3", Convert(True, "0000000a").Last())
    End Sub

    <Fact>
    Public Sub ConversionsReachBothEndsOfTheRange()
        ' 0 and 255 are the ends of the eight-bit range, and 0 is still padded to eight digits.
        Assert.Equal("Here is your final byte: 00000000", Convert(False, "0").Last())
        Assert.Equal("Here is your final byte: 11111111", Convert(False, "255").Last())
        Assert.Equal("Here is your final number: 0", Convert(True, "00000000").Last())
        Assert.Equal("Here is your final number: 255", Convert(True, "11111111").Last())
    End Sub

    <Fact>
    Public Sub ClearEmptiesTheListBox()
        Using form = Shown()
            form.RadioBtnBinary.Checked = True
            form.txtInput.Text = "7"
            form.btnStart.PerformClick()
            Assert.NotEmpty(form.ListBoxResult.Items)
            form.btnClear.PerformClick()
            Assert.Empty(form.ListBoxResult.Items)
        End Using
    End Sub

    <Fact>
    Public Sub TypingFilterFollowsTheChosenConversion()
        Using form = Shown()
            Assert.True(Typed(form, "x"c)) 'Neither chosen: any key goes through.
            ' Converting to decimal means the input is binary, so only 0, 1 and backspace get
            ' through.
            form.RadioBtnDecimal.Checked = True
            Assert.True(Typed(form, "1"c))
            Assert.True(Typed(form, ControlChars.Back))
            Assert.False(Typed(form, "2"c))
            ' Converting to binary takes a decimal number, so digits and backspace pass but
            ' letters do not.
            form.RadioBtnBinary.Checked = True
            Assert.True(Typed(form, "9"c))
            Assert.True(Typed(form, ControlChars.Back))
            Assert.False(Typed(form, "x"c))
        End Using
    End Sub
End Class
