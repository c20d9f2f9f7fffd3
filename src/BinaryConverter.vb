''' <summary>
''' Converts a whole number from 0 to 255 into an eight-character string of 0s and 1s, or such a
''' string back into a number, and writes every step to the results list. The start button reads the
''' text box, checks the input for the selected radio button, and re-prompts through an input box
''' until the input fits. It then passes the input to one of the two converters, which add their own
''' step lines before the summary lines. Both converters walk the place values 128 down to 1 in
''' eight passes, while the key filter limits typing to match the selected conversion.
''' </summary>
Public Class BinaryConverter

    Private Sub btnInstr_Click(sender As Object, e As EventArgs) Handles btnInstr.Click
        MsgBox("1. Choose your conversion type using the radio buttons on the main form." & vbNewLine &
               "2. Please enter a number between 0 and 255, including the two numbers. Or a byte in the format of something like this 01010101" & vbNewLine &
               "3. Finally press the start conversion button.")
    End Sub

    Private Sub btnStart_Click(sender As Object, e As EventArgs) Handles btnStart.Click
        Dim ByteLength As Integer
        Dim ValidNumber As Boolean = False
        ' Only the number branch is inside the Try, so text that CInt cannot read, including an
        ' empty or cancelled prompt, ends that branch with the message below.
        Try
            If RadioBtnBinary.Checked = True Then
                Dim UserInput As Integer = CInt(txtInput.Text)
                Dim UserBinary As String
                Do Until ValidNumber = True
                    ' Out-of-range values are replaced from the prompt until one lands in 0 to
                    ' 255; for example, 300 is refused and 42 is accepted.
                    If UserInput > 255 Or UserInput < 0 Then
                        UserInput = CInt(InputBox("That is not a valid number. Please enter a new one"))
                    Else
                        ValidNumber = True
                    End If
                Loop
                UserBinary = Convert2Binary(UserInput)
                ListBoxResult.Items.Add("Your original number was: " & UserInput)
                ListBoxResult.Items.Add("Here is your final byte: " & UserBinary)

            End If
        Catch ex As Exception
            MsgBox("That is not a valid number, please enter a new one")
        End Try
        If RadioBtnDecimal.Checked = True Then
            Dim UserInput As String = txtInput.Text
            Dim UserDecimal As Integer
            ' ByteLength starts at 0, so the text is always checked once, and the prompt repeats
            ' until the text is exactly eight 0s and 1s, or is left empty or cancelled.
            Do Until ByteLength = 8
                ByteLength = Len(UserInput)
                ' Any character other than 0 or 1 forces a re-prompt even at length eight, for
                ' example "0101010a".
                If UserInput Like "*[!01]*" Then ByteLength = 0
                If Not ByteLength = 8 Then
                    UserInput = InputBox("That is not a valid byte please enter a valid one eg. 10101010")
                    If UserInput = "" Then Exit Sub
                End If
            Loop
            UserDecimal = Convert2Decimal(UserInput)
            ListBoxResult.Items.Add("Your original byte was: " & UserInput)
            ListBoxResult.Items.Add("Here is your final number: " & UserDecimal)
        End If
        ' This runs after both branches, so the message appears only when neither button is
        ' checked.
        If RadioBtnBinary.Checked = False And RadioBtnDecimal.Checked = False Then
            MsgBox("You have not selected a conversion type. Please do so.")
        End If
    End Sub

    ''' <summary>
    ''' Subtracts each place value while it fits, appending 1 and keeping the remainder, otherwise
    ''' appending 0. For 5, the passes give 0 until 4 (remainder 1), then 0 for 2 and 1 for 1,
    ''' returning "00000101".
    ''' </summary>
    Function Convert2Binary(UserNum As Integer)
        Dim Result As Integer
        Dim UserBin As String = ""
        Dim pBinVal As Integer = 128
        Dim UserDec As Integer = UserNum

        Dim Count As Integer = 1
        Do Until Count = 9
            Result = UserDec - pBinVal
            If Result > 0 Then
                UserDec = UserDec - pBinVal
                UserBin = UserBin & 1
                ListBoxResult.Items.Add("Your number contains 1   " & pBinVal & ". We add 1 to your binary number. Your byte is now: " & UserBin)
            End If
            ' An exact zero also writes 1, which consumes the last remaining value.
            If Result = 0 Then
                UserDec = UserDec - pBinVal
                UserBin = UserBin & 1
                ListBoxResult.Items.Add("Your number contains 1   " & pBinVal & ". We add 1 to your binary number. Your byte is now: " & UserBin)
            End If
            If Result < 0 Then
                UserBin = UserBin & 0
                ListBoxResult.Items.Add("Your number contains 0   " & pBinVal & ". We add 0 to your binary number. Your byte is now: " & UserBin)
            End If
            Result = 0
            ' Halving gives 64, 32 and so on down to 1, each exact.
            pBinVal = pBinVal / 2
            Count = Count + 1
        Loop
        Return UserBin
    End Function

    ''' <summary>
    ''' Reads left to right, with the first character worth 128, adding the place value for each 1.
    ''' For example, "00000101" gives 4 + 1 = 5. The caller must pass at least eight characters,
    ''' which the start button's length loop guarantees.
    ''' </summary>
    Function Convert2Decimal(UserBin As String)
        Dim pBinVal As Integer = 128
        Dim UserDec As Integer = 0
        Dim Count As Integer = 1
        Do Until Count = 9
            If UserBin.Substring(Count - 1, 1) = 1 Then
                UserDec = UserDec + pBinVal
                ListBoxResult.Items.Add("Your number contains 1   " & pBinVal & ". Adding that to your number we get: " & UserDec)
            Else
                ListBoxResult.Items.Add("Your number contains 0   " & pBinVal & ". Nothing will be added. We now get : " & UserDec)
            End If
            pBinVal = pBinVal / 2
            Count = Count + 1
        Loop
        Return UserDec
    End Function

    Private Sub btnClear_Click(sender As Object, e As EventArgs) Handles btnClear.Click
        ListBoxResult.Items.Clear()
    End Sub

    Private Sub txtInput_keypress(sender As Object, e As KeyPressEventArgs) Handles txtInput.KeyPress
        If RadioBtnDecimal.Checked = True Then ' Limits input based on the user selection.
            Select Case e.KeyChar
                ' Backspace is kept so typed digits can still be deleted.
                Case "0"c, "1"c, ControlChars.Back
                    e.Handled = False
                Case Else
                    e.Handled = True
            End Select
        End If

        ' With neither button checked, no filtering happens and any key is accepted.
        If RadioBtnBinary.Checked = True Then ' Limits input based on the user selection.
            Select Case e.KeyChar
                Case "0"c To "9"c, ControlChars.Back
                    e.Handled = False
                Case Else
                    e.Handled = True
            End Select
        End If
    End Sub
End Class
