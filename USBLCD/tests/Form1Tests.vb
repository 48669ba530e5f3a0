' One test a job of Form1: the form is opened and shown as the program does, its controls are
' used, and the result is read from the display control, the form's labels or the stand-in board.
Public Class Form1Tests

    ''' <summary>
    ''' Shows the form before choosing the tab, as the program opens it. Index 0 is the LCD page and
    ''' index 1 the I²C page, following the tab order checked in the start test.
    ''' </summary>
    Private Shared Function Open(Optional tab As Integer = 0) As Form1
        Dim form As New Form1()
        form.Show()
        form.TabControl1.SelectedIndex = tab
        Return form
    End Function

    ''' <summary>
    ''' Takes the first child control of AxUSBLCDX1 as the board object, which gives tests direct
    ''' access to its registers, custom character patterns and display state.
    ''' </summary>
    Private Shared Function Board(form As Form1) As USBLCDXStub.USBLCDX
        Return CType(form.AxUSBLCDX1.Controls(0), USBLCDXStub.USBLCDX)
    End Function

    ''' <summary>
    ''' Returns rows one to four in order, so one assertion can compare the whole display.
    ''' </summary>
    Private Shared Function Rows(form As Form1) As String()
        Return {form.AxUSBLCDX1.LCD_ROW1TEXT, form.AxUSBLCDX1.LCD_ROW2TEXT, form.AxUSBLCDX1.LCD_ROW3TEXT, form.AxUSBLCDX1.LCD_ROW4TEXT}
    End Function

    <Fact>
    Public Sub StartShowsTheControlAndTabsAndSelectsNormalSpeed()
        Using form = Open()
            Assert.Equal("Visual Basic USB LCD demo", form.Text)
            Assert.NotNull(Board(form))
            Assert.Equal({"LCD demo", "I²C (TWI) demo"}, form.TabControl1.TabPages.Cast(Of TabPage)().Select(Function(p) p.Text))
            Assert.Equal(TxI2C_Speed.I2C_Normal_100kHz, form.AxUSBLCDX1.I2C_Speed)
        End Using
    End Sub

    <Fact>
    Public Sub HelloWorldWritesRowOne()
        Using form = Open()
            form.Button1.PerformClick()
            Assert.Equal("Hello world!", form.AxUSBLCDX1.LCD_ROW1TEXT)
        End Using
    End Sub

    <Fact>
    Public Sub AutoScrollWritesTheLongTextToRowOne()
        Using form = Open()
            form.Button2.PerformClick()
            Assert.Equal("Autoscroll für lange Texte / Auto scroll for long text", form.AxUSBLCDX1.LCD_ROW1TEXT)
        End Using
    End Sub

    <Fact>
    Public Sub ClearLcdEmptiesAllRows()
        Using form = Open()
            ' Fills every row first, so the clear is checked against rows that were not already
            ' empty.
            form.Button16.PerformClick()
            form.Button3.PerformClick()
            Assert.Equal({"", "", "", ""}, Rows(form))
        End Using
    End Sub

    <Fact>
    Public Sub PrintTimeAndDatePrintsNow()
        Using form = Open()
            form.Button10.PerformClick()
            ' Parses the row with the current culture and accepts any time from one minute before
            ' the check up to the check itself.
            Assert.InRange(Date.Parse(form.AxUSBLCDX1.LCD_ROW1TEXT), Now.AddMinutes(-1), Now)
        End Using
    End Sub

    <Fact>
    Public Sub LcdOnOffTurnsTheDisplayOnAndOff()
        Using form = Open()
            ' Setting True before False makes the False setting a real change, whatever state the
            ' box started in.
            form.CheckBox1.Checked = True
            form.CheckBox1.Checked = False
            Assert.False(Board(form).DisplayOn)
            form.CheckBox1.Checked = True
            Assert.True(Board(form).DisplayOn)
        End Using
    End Sub

    <Fact>
    Public Sub DeviceNoSelectsTheDevice()
        Using form = Open()
            form.NumericUpDown1.Value = 3
            Assert.Equal(3, form.AxUSBLCDX1.LCD_DeviceNo)
        End Using
    End Sub

    <Fact>
    Public Sub CustomCharactersFillTheRowsAndDefineThePatterns()
        Using form = Open()
            form.Button16.PerformClick()
            Assert.Equal({New String(Chr(1), 20), New String(Chr(2), 20), New String(Chr(3), 20), New String(Chr(4), 20)}, Rows(form))
            ' Each pattern is eight bytes with the last one zero. Pattern 4 alternates full rows
            ' (&H1F) with empty ones.
            Assert.Equal(New Byte() {&H1, &H3, &H7, &HF, &H7, &H3, &H1, 0}, Board(form).CustomChars(1))
            Assert.Equal(New Byte() {&H1F, 0, &H1F, 0, &H1F, 0, &H1F, 0}, Board(form).CustomChars(4))
        End Using
    End Sub

    <Fact>
    Public Sub CharacterTranslationSwapsAAndBThenKeepsOnlyTheDegreeSign()
        Using form = Open()
            form.Button17.PerformClick()
            Assert.Equal("ABBA", form.AxUSBLCDX1.LCD_ROW1TEXT)
            Assert.Equal("BAAB (translation!)", form.AxUSBLCDX1.LCD_ROW2TEXT)
            ' After the demo, A and B are written and read back unchanged. Only ChrW(176) still
            ' maps, to ChrW(223).
            form.AxUSBLCDX1.LCD_ROW3TEXT = "AB" & ChrW(176)
            Assert.Equal("AB" & ChrW(223), form.AxUSBLCDX1.LCD_ROW3TEXT)
        End Using
    End Sub

    <Fact>
    Public Sub LedBlinkWalksOneLitBitAndWrapsTo128()
        Using form = Open(1)
            ' Byte 0 of slave 32 is set to 1 so that seeing 0 proves each click writes it. Byte 9
            ' holds the single lit bit, which walks from 128 down to 1 and then wraps.
            Dim slave = Board(form).Registers(32)
            slave(0) = 1
            For Each led In {128, 64, 32, 16, 8, 4, 2, 1, 128}
                form.Button11.PerformClick()
                Assert.Equal(0, slave(0))
                Assert.Equal(led, slave(9))
            Next
            ' Each click writes to the next row, cycling every four. Click 9 (128, shown as 80)
            ' lands on row 1, and clicks 6 to 8 (4, 2, 1) remain on rows 2 to 4.
            Assert.Equal({"LED status 80 [hex]", "LED status 4 [hex]", "LED status 2 [hex]", "LED status 1 [hex]"}, Rows(form))
        End Using
    End Sub

    <Fact>
    Public Sub WriteEepromWritesTheTextAsHexBytes()
        Using form = Open(1)
            form.Button13.PerformClick()
            ' Each byte appears as two hex digits plus a space, so six bytes give 18 characters.
            ' The seventh stored byte is checked to be 0.
            Assert.Equal("53 41 4D 50 4C 45 ", form.AxUSBLCDX1.LCD_ROW1TEXT)
            Assert.Equal(New Byte() {&H53, &H41, &H4D, &H50, &H4C, &H45, 0}, Board(form).Registers(USBLCDXStub.USBLCDX.EepromSlave).Take(7))
        End Using
    End Sub

    <Fact>
    Public Sub WriteEepromWithEmptyTextWritesNothing()
        Using form = Open(1)
            ' A preset nonzero byte that survives the click proves that nothing was written.
            Board(form).Registers(USBLCDXStub.USBLCDX.EepromSlave)(0) = &H41
            form.TextBox1.Text = ""
            form.Button13.PerformClick()
            Assert.Equal("", form.AxUSBLCDX1.LCD_ROW1TEXT)
            Assert.Equal(&H41, Board(form).Registers(USBLCDXStub.USBLCDX.EepromSlave)(0))
        End Using
    End Sub

    <Fact>
    Public Sub ReadEepromShowsSevenBytes()
        Using form = Open(1)
            ' Three bytes are written straight to the board. The read always shows seven, padded
            ' with 00 and without the trailing space of the write row.
            Board(form).I2C_WriteEEPROM(TxI2C_Epromtype.eprom24C02, 0, "48 69 21")
            form.Button12.PerformClick()
            Assert.Equal("48 69 21 00 00 00 00", form.Label2.Text)
            Assert.Equal("48 69 21 00 00 00 00", form.AxUSBLCDX1.LCD_ROW1TEXT)
        End Using
    End Sub

    <Fact>
    Public Sub ReadAdcPrintsVoltsAndBytes()
        Using form = Open(1)
            ' Register 0 of slave &H4D is &H0F and register 1 is &HFF. The row shows both as "0F
            ' FF" after the volts, which are formatted with the current culture's decimal sign.
            form.AxUSBLCDX1.I2C_Write(&H4D, 0, &HF)
            form.AxUSBLCDX1.I2C_Write(&H4D, 1, &HFF)
            form.Button14.PerformClick()
            Assert.Equal(Format(5.01, "0.00") & " V   0F FFhex", form.AxUSBLCDX1.LCD_ROW1TEXT)
        End Using
    End Sub

    <Fact>
    Public Sub SweepDacEndsAtFullScale()
        Using form = Open(1)
            form.Button15.PerformClick()
            Assert.Equal("100%", form.Label3.Text)
            ' After the sweep, registers 0 and 1 of slave &H48 hold &HFF and &HC0.
            Assert.Equal(New Byte() {&HFF, &HC0}, Board(form).Registers(&H48).Take(2))
            Assert.Equal({"Sweeping DAC 0...100%", "Done.", "", ""}, Rows(form))
        End Using
    End Sub

    <Fact>
    Public Sub I2cSpeedFollowsTheCombo()
        Using form = Open(1)
            ' Index 3 selects 750 kHz, while the start default is 100 kHz.
            form.ComboBox1.SelectedIndex = 3
            Assert.Equal(TxI2C_Speed.I2C_High_750kHz, form.AxUSBLCDX1.I2C_Speed)
        End Using
    End Sub
End Class
