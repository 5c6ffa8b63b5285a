''' <summary>
''' Drives a real Pipecalulator as a user would. Needs an X display and a German culture
''' (LANG=de_DE.UTF-8), as the program itself does. All form tests stay in this one class.
''' </summary>
Public Class PipecalulatorTests

    ''' <summary>
    ''' Each test gets its own fresh, shown form, and callers dispose it through Using so no state
    ''' carries over between tests.
    ''' </summary>
    Private Shared Function Open() As Pipecalulator
        Dim form As New Pipecalulator()
        form.Show()
        Return form
    End Function

    ''' <summary>Types the values in the given order, as a user fills the boxes one after another.</summary>
    Private Shared Sub Enter(form As Form, ParamArray namesAndTexts As String())
        ' Arguments come in name/text pairs, so the loop steps by two; an odd count makes the
        ' index i + 1 run past the end and throws.
        For i As Integer = 0 To namesAndTexts.Length - 1 Step 2
            ' Setting Text raises the box's change handling at once, so later pairs see the
            ' results of earlier ones, just as when a user types field by field.
            form.Controls(namesAndTexts(i)).Text = namesAndTexts(i + 1)
        Next
    End Sub

    ''' <summary>A typed key reaches the form's KeyPress handler through the box's KeyPress event.</summary>
    Private Shared Function Press(form As Form, name As String, key As Char) As KeyPressEventArgs
        Dim e As New KeyPressEventArgs(key)
        ' OnKeyPress is protected on Control, so it is called through reflection; it raises
        ' KeyPress, and a Handled of True afterwards means the form rejected the key.
        GetType(Control).GetMethod("OnKeyPress", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(form.Controls(name), New Object() {e})
        Return e
    End Function

    <Fact>
    Public Sub StartShowsDefaultsAndPlaceholders()
        Using form As Pipecalulator = Open()
            Assert.Equal("Pipecalculator", form.Text)
            ' The test expects images and an icon that are only one pixel wide.
            Assert.Equal(1, CType(form.Controls("PictureBox1"), PictureBox).Image.Width)
            Assert.Equal(1, CType(form.Controls("PictureBox2"), PictureBox).Image.Width)
            Assert.Equal(1, form.Icon.Width)
            Assert.Equal("1,000", form.Controls("Rohrlänge").Text)
            Assert.Equal("1", form.Controls("Stück").Text)
            Assert.Equal(Drawing.Color.Red, form.Controls("ErrorM").ForeColor)
            Assert.Equal("", form.Controls("ErrorM").Text)
        End Using
    End Sub

    <Fact>
    Public Sub TypedInputIsFiltered()
        Using form As Pipecalulator = Open()
            For Each name As String In {"Außendurchmesser", "Wandstärke"}
                Enter(form, name, "10")
                ' Digits and backspace pass and letters are rejected.
                Assert.False(Press(form, name, "7"c).Handled)
                Assert.False(Press(form, name, ChrW(8)).Handled)
                Assert.True(Press(form, name, "x"c).Handled)
                ' A dot is let through but rewritten to a comma in KeyChar, so both keys give the
                ' German decimal separator.
                Dim dot As KeyPressEventArgs = Press(form, name, "."c)
                Assert.False(dot.Handled)
                Assert.Equal(","c, dot.KeyChar)
                Enter(form, name, "10,5")
                ' Once the text holds a comma, a second separator of either kind is rejected,
                ' while digits still pass.
                Assert.True(Press(form, name, ","c).Handled)
                Assert.True(Press(form, name, "."c).Handled)
                Assert.False(Press(form, name, "7"c).Handled)
            Next

            Dim länge As TextBox = CType(form.Controls("Rohrlänge"), TextBox)
            Enter(form, "Rohrlänge", "1,00")
            ' The caret is moved to the end so the typed digit lands after the existing decimals:
            ' a third decimal is allowed, a fourth is not.
            länge.SelectionStart = länge.TextLength
            Assert.False(Press(form, "Rohrlänge", "5"c).Handled)
            Enter(form, "Rohrlänge", "1,000")
            länge.SelectionStart = länge.TextLength
            Assert.True(Press(form, "Rohrlänge", "5"c).Handled)
            Assert.False(Press(form, "Rohrlänge", ChrW(8)).Handled)

            ' The piece count takes only whole numbers, so a comma is rejected.
            Assert.False(Press(form, "Stück", "5"c).Handled)
            Assert.True(Press(form, "Stück", ","c).Handled)
        End Using
    End Sub

    <Fact>
    Public Sub TotalLengthIsRoundedToWholeMetresWithDots()
        Using form As Pipecalulator = Open()
            Enter(form, "Außendurchmesser", "100", "Wandstärke", "5", "Rohrlänge", "2,5", "Stück", "3")
            ' 2,5 m × 3 = 7,5 m, rounded to 8; 30 × 100 = 3000 is shown with a dot as the
            ' thousands separator.
            Assert.Equal("8", form.Controls("Gesamtlänge").Text)
            Enter(form, "Rohrlänge", "30", "Stück", "100")
            Assert.Equal("3.000", form.Controls("Gesamtlänge").Text)
            Enter(form, "Rohrlänge", "9,5", "Stück", "1")
            Assert.Equal("10", form.Controls("Gesamtlänge").Text)
            ' 9,5 m rounds to 10, and the total weight uses that rounded length: 10 × 11,7142 /
            ' 1000 gives 0,117.
            Assert.Equal("0,117", form.Controls("Gesamtgewicht").Text)
        End Using
    End Sub

    <Fact>
    Public Sub WeightPerMetreAndTotalWeight()
        Using form As Pipecalulator = Open()
            Enter(form, "Außendurchmesser", "100", "Wandstärke", "5", "Rohrlänge", "2,5", "Stück", "3")
            Assert.Equal("11,7142", form.Controls("Einzelgewicht").Text)
            ' The rounded 8 m, not 7,5, gives 8 × 11,7142 / 1000 = 0,0937, shown as 0,094.
            Assert.Equal("0,094", form.Controls("Gesamtgewicht").Text)
            Enter(form, "Außendurchmesser", "3000", "Wandstärke", "1000", "Rohrlänge", "25", "Stück", "40")
            ' 1000 m × 49323 per metre / 1000 gives 49323, so both fields show the same grouped
            ' digits.
            Assert.Equal("49.323", form.Controls("Gesamtgewicht").Text)
            Assert.Equal("49.323", form.Controls("Einzelgewicht").Text)
        End Using
    End Sub

    <Fact>
    Public Sub MessagesForMissingAndOutOfRangeInput()
        Using form As Pipecalulator = Open()
            Enter(form, "Stück", "")
            ' With the other fields still empty, an empty piece count alone raises no message yet.
            Assert.Equal("", form.Controls("ErrorM").Text)
            Enter(form, "Außendurchmesser", "100", "Wandstärke", "5")
            Assert.Equal("Bitte geben Sie eine Stückzahl ein!", form.Controls("ErrorM").Text)
            Enter(form, "Stück", "1", "Rohrlänge", "30,001")
            Assert.Equal("Eingabe Rohrlänge 0 - 30,000 m erlaubt!", form.Controls("ErrorM").Text)
            ' 9,9 lies below the lower bound of 10, and 3500,1 above 3500; exactly 10 is accepted
            ' and clears the message.
            Enter(form, "Rohrlänge", "30", "Außendurchmesser", "9,9")
            Assert.Equal("Eingabe Außendurchmesser 10 - 3.500 mm erlaubt!", form.Controls("ErrorM").Text)
            Enter(form, "Außendurchmesser", "3500,1")
            Assert.Equal("Eingabe Außendurchmesser 10 - 3.500 mm erlaubt!", form.Controls("ErrorM").Text)
            Enter(form, "Außendurchmesser", "10")
            Assert.Equal("", form.Controls("ErrorM").Text)
            ' 5,1 exceeds half of the 10 mm diameter.
            Enter(form, "Wandstärke", "5,1")
            Assert.Equal("Wandstärke max. 50 % des Außendurchmessers erlaubt!", form.Controls("ErrorM").Text)
            ' A lone comma counts as missing input, not as zero.
            Enter(form, "Wandstärke", ",")
            Assert.Equal("Bitte geben Sie eine Wandstärke ein!", form.Controls("ErrorM").Text)
            ' The wall thickness is reset first so that only the diameter message can appear.
            Enter(form, "Wandstärke", "5", "Außendurchmesser", ",")
            Assert.Equal("Bitte geben Sie einen Außendurchemesser ein!", form.Controls("ErrorM").Text)
            Enter(form, "Außendurchmesser", "100", "Rohrlänge", ",")
            Assert.Equal("Bitte geben Sie eine Rohrlänge ein!", form.Controls("ErrorM").Text)
        End Using
    End Sub

End Class
