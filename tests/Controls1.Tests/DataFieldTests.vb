Imports eType = Controls1.DataField.eFieldType

''' <summary>A date field from the design menu and the rules of DataField: type defaults, normalised Value, bounds, format and mask.</summary>
Public Class DataFieldTests

    Private Shared Function NewField(ByVal oForm As Form, ByVal nType As eType) As Controls1.DataField
        Dim oField As New Controls1.DataField
        oForm.Controls.Add(oField)
        oField.DataFieldType = nType
        Return oField
    End Function

    ''' <summary>A date field made by the design menu turns typed digits into a date when the user leaves it.</summary>
    <Fact>
    Public Sub DateFieldNormalisesOnLeaving()
        Using oForm = Ui.NewForm()
            Dim oField As New Controls1.DataField(oForm) With {.Editable = False, .DataFieldType = eType.DATE_FIELD}
            oField.Text = "010524"
            Ui.Raise(oField, "OnValidating", New ComponentModel.CancelEventArgs())
            Assert.Equal("01.05.2024", oField.Text)
            Assert.Equal("2024-05-01", oField.Value)
        End Using
    End Sub

    ''' <summary>
    ''' Setting a type writes its defaults (MaxLength, Text, Value, ReadOnly); a number outside
    ''' 0-10 gives a plain text field; FieldType sets the same types by the same numbers.
    ''' </summary>
    <Fact>
    Public Sub TypeSetsItsDefaults()
        Using oForm = Ui.NewForm()
            Dim oField = NewField(oForm, eType.DATE_FIELD)
            Assert.Equal(11, oField.MaxLength)
            Assert.Equal("", oField.Text)
            oField.DataFieldType = eType.TIME_DIFF_FIELD
            Assert.Equal(5, oField.MaxLength)
            Assert.Equal("00:00", oField.Text)
            Assert.False(oField.AutoTime)
            oField.DataFieldType = eType.TIME_FIELD
            Assert.Matches("^\d\d:\d\d$", oField.Text)
            oField.DataFieldType = eType.MONTH_FIELD
            Assert.Equal(2, oField.MaxLength)
            oField.DataFieldType = eType.YEAR_FIELD
            Assert.Equal(4, oField.MaxLength)
            oField.DataFieldType = eType.DATE_NOW_FIELD
            Assert.Equal(Date.Today.ToShortDateString(), oField.Text)
            Assert.Equal(Date.Today.ToString("yyyy-MM-dd"), oField.Value)
            oField.FieldType = Controls1.DataField.eFieldType2.Decimal
            Assert.Equal(eType.DECIMAL_FIELD, oField.DataFieldType)
            Assert.Equal("0,0", oField.Text)
            oField.DataFieldType = eType.NUMERIC_FIELD
            Assert.Equal("0", oField.Text)
            oField.DataFieldType = eType.AUTO_INDEX
            Assert.True(oField.ReadOnly)
            oField.DataFieldType = CType(42, eType)
            Assert.Equal(eType.NORMAL_FIELD, oField.DataFieldType)
        End Using
    End Sub

    ''' <summary>
    ''' Reading Value checks Text for the type: Text shows the normal form, Value the stored
    ''' form. Bad input keeps its text (the error icon shows a hint) while ErrorProvider is on,
    ''' and is cleared or reset while it is off. {yyyy} stands for the current year.
    ''' </summary>
    <Theory>
    <InlineData(eType.TIME_FIELD, True, "930", "09:30", "09:30")>
    <InlineData(eType.TIME_FIELD, True, "7:5", "07:05", "07:05")>
    <InlineData(eType.TIME_FIELD, True, "25", "02:05", "02:05")>
    <InlineData(eType.TIME_FIELD, True, "24", "24", "")>
    <InlineData(eType.TIME_FIELD, False, "ab", "", "")>
    <InlineData(eType.DATE_FIELD, True, "1-5-24", "01.05.2024", "2024-05-01")>
    <InlineData(eType.DATE_FIELD, True, "15", "01.05.{yyyy}", "{yyyy}-05-01")>
    <InlineData(eType.DATE_FIELD, True, "24.12.", "24.12.{yyyy}", "{yyyy}-12-24")>
    <InlineData(eType.DATE_FIELD, True, "31.02.2024", "31.02.2024", "")>
    <InlineData(eType.DATE_FIELD, True, "01.05.2024 10:30", "01.05.2024", "2024-05-01")>
    <InlineData(eType.DATE_FIELD, True, "3-August-2024", "03.08.2024", "2024-08-03")>
    <InlineData(eType.MONTH_FIELD, True, "3", "03", "03")>
    <InlineData(eType.MONTH_FIELD, True, "13", "", "")>
    <InlineData(eType.YEAR_FIELD, True, "24", "2024", "2024")>
    <InlineData(eType.YEAR_FIELD, True, "abc", "", "")>
    <InlineData(eType.NUMERIC_FIELD, True, "42", "42", "42")>
    <InlineData(eType.NUMERIC_FIELD, True, "-5", "-5", "0")>
    <InlineData(eType.NUMERIC_FIELD, False, "1.000", "0", "0")>
    <InlineData(eType.NUMERIC_FIELD, False, "4" & ChrW(&H131), "0", "0")>
    <InlineData(eType.DECIMAL_FIELD, True, ".5", "0,5", "0.5")>
    <InlineData(eType.DECIMAL_FIELD, True, "abc", "abc", "0.0")>
    <InlineData(eType.DECIMAL_FIELD, False, "abc", "0,0", "0.0")>
    <InlineData(eType.DECIMAL_FIELD, True, "", "", "0.0")>
    <InlineData(eType.NORMAL_FIELD, True, " a b ", " a b ", " a b ")>
    Public Sub ValueIsNormalisedForTheType(ByVal nType As eType, ByVal bErrorProvider As Boolean, ByVal sInput As String, ByVal sText As String, ByVal sValue As String)
        Using oForm = Ui.NewForm()
            Dim oField = NewField(oForm, nType)
            oField.ErrorProvider = bErrorProvider
            oField.Text = sInput
            Dim sYear As String = Date.Today.Year.ToString()
            Assert.Equal(sValue.Replace("{yyyy}", sYear), If(oField.Value, ""))
            Assert.Equal(sText.Replace("{yyyy}", sYear), oField.Text)
        End Using
    End Sub

    ''' <summary>A two-digit year lies from 49 years back to 50 years ahead of the current year.</summary>
    <Fact>
    Public Sub TwoDigitYearWindow()
        Using oForm = Ui.NewForm()
            Dim oField = NewField(oForm, eType.DATE_FIELD)
            Dim nYear As Integer = Date.Today.Year
            For Each nFull In {nYear + 50, nYear - 49}
                oField.Text = "1.1." & (nFull Mod 100).ToString("00")
                Assert.Equal(nFull & "-01-01", oField.Value)
            Next
        End Using
    End Sub

    ''' <summary>MinValue and MaxValue clamp numbers and decimals; Format is applied after the clamp.</summary>
    <Fact>
    Public Sub BoundsAndFormat()
        Using oForm = Ui.NewForm()
            Dim oField = NewField(oForm, eType.NUMERIC_FIELD)
            oField.MinValue = 2
            oField.MaxValue = 20
            For Each aCase In {({"1", "2"}), ({"25", "20"}), ({"5", "5"})}
                oField.Text = aCase(0)
                Assert.Equal(aCase(1), oField.Value)
            Next
            oField.DataFieldType = eType.DECIMAL_FIELD
            oField.Text = "25,5"
            Assert.Equal("20", oField.Value)
            oField.Text = "5,25"
            Assert.Equal("5.25", oField.Value)

            oField.MinValue = 0
            oField.MaxValue = 0
            oField.Format = "0:F2"
            oField.Text = "1,5"
            Assert.Equal("1.50", oField.Value)
            Assert.Equal("1,50", oField.Text)
            oField.DataFieldType = eType.NUMERIC_FIELD
            oField.Format = "0:D5"
            oField.Text = "42"
            Assert.Equal("00042", oField.Value)
        End Using
    End Sub

    ''' <summary>
    ''' A mask field shows its mask; typed from the start, '%' takes a digit, '#' a letter (cased by
    ''' SubMask), the caret steps over other characters; a key that does not fit its slot is
    ''' dropped; Backspace puts the mask character back.
    ''' </summary>
    <Fact>
    Public Sub MaskAcceptsOnlyWhatEachSlotAllows()
        Using oForm = Ui.NewForm()
            Dim oField = NewField(oForm, eType.MASK_FIELD)
            oField.SubMask = "nnnu"
            oField.Mask = "%%-##"
            Assert.Equal("%%-##", oField.Text)
            Assert.Equal(6, oField.MaxLength)
            oField.SelectionStart = 0
            For Each sKey In {"1", "x", "2", "a", "b"}
                Ui.Press(oField, Keys.None, sKey)
            Next
            Assert.Equal("12-Ab", oField.Value)
            Ui.Type(oField, Keys.Back, ChrW(8))
            Ui.Type(oField, Keys.Back, ChrW(8))
            Assert.Equal("12-##", oField.Text)
            oField.SelectionStart = 1
            Ui.Press(oField, Keys.Back, ChrW(8))
            Assert.Equal("%2-##", oField.Text)
            oField.SelectionStart = 0
            Ui.Type(oField, Keys.Back, ChrW(8))
            Assert.Equal("%2-##", oField.Text)
            Assert.Equal(0, oField.SelectionStart)
        End Using
    End Sub

End Class
