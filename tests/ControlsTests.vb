Imports Brarozo.Cyvovan.Controls.Extended

Public Class ControlsTests

    ''' <summary>
    ''' Reads the ErrorProvider kept in the control's non-public instance field ErrorMessage and
    ''' returns its text for that control; the tests read an empty string as no mark.
    ''' </summary>
    Private Shared Function ErrorOf(box As Control) As String
        Dim provider = CType(box.GetType().GetField("ErrorMessage", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(box), ErrorProvider)
        Return provider.GetError(box)
    End Function

    <Fact>
    Public Sub NIBoxMarksABadNumberAndClearsTheMarkForAGoodOne()
        Using form As New Form(), box As New NIBox()
            form.Controls.Add(box)
            ' Setting Text alone, with no focus change or Leave, is enough to mark the box, and a
            ' later good value clears the mark.
            box.Text = "QQ12"
            Assert.NotEqual("", ErrorOf(box))
            box.Text = "AB123456C"
            Assert.Equal("", ErrorOf(box))
            ' The accepted number is kept exactly as typed.
            Assert.Equal("AB123456C", box.Text)
        End Using
    End Sub

    ''' <summary>A date typed into the picker's box: digits, the separator and Backspace reach
    ''' the box, a letter does not.</summary>
    <Fact>
    Public Sub DatePickerBoxTakesTypedDigitsAndRefusesLetters()
        Using form As New Form(), picker As New DateTimePicker()
            form.Controls.Add(picker)
            ' OnKeyPress is protected, so it is called by reflection on the picker's inner
            ' DateTextBox. Invoke returns Nothing for a Sub, so the Is Nothing test only forces
            ' the call before e.Handled is read.
            Dim keyPress = GetType(Control).GetMethod("OnKeyPress", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
            Dim handled = From c In "1/" & ChrW(8) & "a"
                          Let e = New KeyPressEventArgs(c)
                          Select keyPress.Invoke(picker.DateTextBox, {e}) Is Nothing AndAlso e.Handled
            ' The query is lazy: ToArray runs the four key presses in order, and only the letter
            ' comes back handled.
            Assert.Equal({False, False, False, True}, handled.ToArray())
        End Using
    End Sub

    ''' <summary>A works number or building society account with a stray character is refused;
    ''' an SA contracted-out number whose digits start with 3 checks like any other.</summary>
    <Fact>
    Public Sub ValidationRefusesStrayCharactersAndChecksSANumbersStartingWith3()
        Using box As New TextBox()
            Dim check As New StringValidation(box)
            Assert.False(check.IsWorkNumber("12A"))
            Assert.False(check.IsBSocAccountNo("12/34"))
            Assert.True(check.IsBSocAccountNo("AB 1234"))
            Assert.True(check.IsCONType("S3000000F", "S"))
        End Using
    End Sub

    <Fact>
    Public Sub DatePickerKeepsItsDateWhenMadeReadOnly()
        Using form As New Form(), picker As New DateTimePicker()
            form.Controls.Add(picker)
            picker.Text = "03/02/2003"
            ' Switching to read-only after the date is set must leave the date in the inner text
            ' box.
            picker.ReadOnly = True
            Assert.Equal("03/02/2003", picker.DateTextBox.Text)
        End Using
    End Sub

    <Fact>
    Public Sub PasswordBoxMasksWhatIsTyped()
        Using box As New PasswordBox()
            box.Text = "secret"
            Assert.Equal("*"c, box.PasswordChar)
            Assert.Equal("secret", box.Text)
        End Using
    End Sub

End Class
