' Runs a test form for an LCD and I2C adapter through the ActiveX control AxUSBLCDX1. The form's
' handlers drive it: they write text to the display rows, switch the display on or off, define
' custom glyphs and character translations, and read or write I2C devices (an EEPROM, an LED port,
' a 12-bit reading shown in volts, and a DAC sweep). The field Ledstatus is the one value kept
' between clicks. The I2C speed follows ComboBox1, whose index is set during Load.
Imports System.Runtime.InteropServices
Imports EVLENOR
Imports AxEVLENOR

Public Class Form1

    ''' <summary>
    ''' Holds the current LED bit pattern between clicks of Button11; it starts at 0, so the first
    ''' click sets it to 128.
    ''' </summary>
    Private Ledstatus As Long

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        AxUSBLCDX1.LCD_ROW1TEXT = "Hello world!"
    End Sub
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        AxUSBLCDX1.LCD_ROW1TEXT = "Autoscroll für lange Texte / Auto scroll for long text"
    End Sub
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ' Writes an empty string to all four rows to blank the whole display.
        AxUSBLCDX1.LCD_ROW1TEXT = ""
        AxUSBLCDX1.LCD_ROW2TEXT = ""
        AxUSBLCDX1.LCD_ROW3TEXT = ""
        AxUSBLCDX1.LCD_ROW4TEXT = ""
    End Sub

    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click
        AxUSBLCDX1.LCD_Print(Now)
    End Sub

    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        If CheckBox1.Checked = True Then
            AxUSBLCDX1.LCD_WriteToControlRegister(12)
            '12 = LCD on                 ref.: HD44780 datasheet, page 16
        Else
            AxUSBLCDX1.LCD_WriteToControlRegister(8)
            '8 = LCD off, no crsr, no blink     ref.: HD44780 datasheet, page 16
        End If
    End Sub

    Private Sub NumericUpDown1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDown1.ValueChanged
        ' CInt rounds the Decimal from the spinner to the nearest whole number, with ties going to
        ' the even number.
        AxUSBLCDX1.LCD_DeviceNo = CInt(NumericUpDown1.Value)
    End Sub

    Private Sub Button11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button11.Click
        AxUSBLCDX1.I2C_Write(32, 0, 0)   'stop motor
        ' Walks one lit bit rightward: 0 → 128, then 64, 32, … 2, 1, and because 1 is below 2 it
        ' wraps back to 128. Powers of two halve exactly, so the Double from / fits back into the
        ' Long.
        If Ledstatus < 2 Then
            Ledstatus = 128 'LED9 is rightmost LED9
        Else
            Ledstatus = Ledstatus / 2
        End If
        AxUSBLCDX1.I2C_Write(32, 9, Ledstatus)
        ' Shows the pattern in hex, for example 128 prints as "LED status 80 [hex]".
        AxUSBLCDX1.LCD_Print("LED status " + Hex(Ledstatus) + " [hex]")
    End Sub

    Private Sub Button12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button12.Click
        Dim Dat As Object = ""
        ' Reads 7 bytes from address 0 into Dat, which the control fills in place, so Dat must be
        ' an Object passed by reference.
        AxUSBLCDX1.I2C_ReadEEPROM(TxI2C_Epromtype.eprom24C02, 0, 7, Dat)
        Label2.Text = Dat
        AxUSBLCDX1.LCD_Print(Dat)
    End Sub

    Private Sub Button13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button13.Click
        Dim DatHexTxt As String = TextBox1.Text
        Dim Dat As String = ""
        For i = 1 To Len(DatHexTxt)
            ' Turns the text into space-separated hex codes, e.g. "AB" becomes "41 42 ", which is
            ' the form that I2C_WriteEEPROM receives at address 0.
            Dat += Hex(Asc(Mid(DatHexTxt, i, 1))) + " "    'extract one char, convert it into hex val followed by space 
        Next
        AxUSBLCDX1.LCD_Print(Dat)
        AxUSBLCDX1.I2C_WriteEEPROM(TxI2C_Epromtype.eprom24C02, 0, Dat)
    End Sub

    Private Sub Button14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button14.Click
        Dim HighByte As Long, LowByte As Long
        Dim HighByteHex, LowByteHex, Dat, CathodeDat As Object
        Dim Value As Long, Volt As Single
        HighByteHex = "9A"     'DIN 10              

        'read two bytes, first byte has 2 bit only!
        CathodeDat = ""
        AxUSBLCDX1.I2C_Stream(HighByteHex, 2, CathodeDat)
        ' The reply looks like "C0 FE", so characters 1–2 are the high byte and characters 4–5 are
        ' the low byte, skipping the space.
        HighByteHex = Mid(CathodeDat, 1, 2)
        LowByteHex = Mid(CathodeDat, 4, 2)
        AxUSBLCDX1.HexToValue(HighByteHex, HighByte)
        AxUSBLCDX1.HexToValue(LowByteHex, LowByte)
        ' Example: "08 00" gives 8*256+0 = 2048, then 2048*5.01/4095 ≈ 2.5056, displayed as "2.51
        ' V".
        Value = HighByte * 256 + LowByte    '12 bit number

        'Convert value to voltage
        Volt = Value * 5.01 / 4095  '5V @ 4095, adjust 5.01 to measured value

        Dat = Format(Volt, "0.00") + " V   " + CathodeDat + "hex" 'Cathode reading e.g. "C0 FE" 
        AxUSBLCDX1.LCD_Print(Dat)
    End Sub

    Private Sub Button15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button15.Click
        Dim DO_1K As Long, DO_Msb As Byte, DO_Lsb As Byte, Dat
        AxUSBLCDX1.LCD_Print("Sweeping DAC 0...100%")
        For DO_1K = 0 To 1023
            ' Shifts the 10-bit step into the top of 16 bits. For 1023: 1023*64 = 65472 (&HFFC0),
            ' so the MSB is &HFF and the LSB is &HC0. For 1: 64, so the MSB is 0 and the LSB is
            ' &H40.
            DO_Msb = (DO_1K * 64 And 65280) / 256
            DO_Lsb = DO_1K * 64 And 255
            Dat = "90 00 " & Hex(DO_Msb) & " " & Hex(DO_Lsb)   'write to DAC0
            AxUSBLCDX1.I2C_Stream(Dat, 0, "")
            ' Example: step 512 gives 512/1023*100 ≈ 50.05, formatted as "050%".
            Label3.Text = Format(DO_1K / 1023 * 100, "000") & "%"  'percent value
            ' Forces a repaint in the loop; otherwise the busy UI thread would show only the final
            ' value.
            Label3.Update()
        Next
        AxUSBLCDX1.LCD_Print("Done.")
    End Sub

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Changing the index from its initial value raises SelectedIndexChanged, so I2C_Speed is
        ' set before any button is used.
        ComboBox1.SelectedIndex = 1
    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        Process.Start("http://www.shop.example/product_info.php?pName=microchip-ic-board-p-17&cName=hardware-ic-twi-c-2_13&language=en")
    End Sub

    Private Sub Button16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button16.Click
        Dim Bar1 As Object = ""          'empty line
        Dim Bar2 As Object = ""          'empty line
        Dim Bar3 As Object = ""          'empty line
        Dim Bar4 As Object = ""          'empty line
        ' Fills every column of each row with one custom character code (1–4), so each row shows a
        ' full-width bar.
        For i = 1 To AxUSBLCDX1.LCD_Columns
            Bar1 = Bar1 + Chr(1) 'build a bar
            Bar2 = Bar2 + Chr(2)
            Bar3 = Bar3 + Chr(3)
            Bar4 = Bar4 + Chr(4)
        Next
        AxUSBLCDX1.LCD_ROW1TEXT = Bar1
        AxUSBLCDX1.LCD_ROW2TEXT = Bar2
        AxUSBLCDX1.LCD_ROW3TEXT = Bar3
        AxUSBLCDX1.LCD_ROW4TEXT = Bar4

        ' Each of the eight hex values is one pixel row of the 5-wide glyph stored under that
        ' code.
        AxUSBLCDX1.LCD_DefineCustomChar(1, "01 03 07 0F 07 03 01 00")  'manual lines
        AxUSBLCDX1.LCD_DefineCustomChar(2, "15 15 15 15 15 15 15 00")
        AxUSBLCDX1.LCD_DefineCustomChar(3, "1F 17 13 11 13 17 1F 00")
        AxUSBLCDX1.LCD_DefineCustomChar(4, "1F 00 1F 00 1F 00 1F 00")
    End Sub

    Private Sub Button17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button17.Click
        AxUSBLCDX1.LCD_ClearCharTranslations()
        AxUSBLCDX1.LCD_ROW1TEXT = "ABBA"        'printed as is
        AxUSBLCDX1.LCD_AddCharTranslation(65, 66) '"A"
        AxUSBLCDX1.LCD_AddCharTranslation(66, 65) '"B"
        AxUSBLCDX1.LCD_ROW2TEXT = "ABBA (translation!)" 'T r a n s l a t e d !
        ' Clears the A/B swap so it does not affect later text, leaving only the 176→223 mapping
        ' active.
        AxUSBLCDX1.LCD_ClearCharTranslations()
        AxUSBLCDX1.LCD_AddCharTranslation(176, 223)   ' <- shows degree symbol on Char ROM A00
    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        ' Passes the list position directly as the speed setting, so the order of the ComboBox
        ' items decides the value sent.
        AxUSBLCDX1.I2C_Speed = ComboBox1.SelectedIndex
    End Sub

    Private Sub Form1_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        'form loaded in sequence Form_Load then Form_Shown
    End Sub
End Class
