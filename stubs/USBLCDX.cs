// Stand-in for the display control (ProgId EVLENOR.USBLCDX) and the USB LCD / I2C board behind it,
// which this machine lacks. A Label shows the LCD's four rows; an I2C bus of one-byte registers
// stands for the board's slaves, the EEPROM among them. What neither Form1 nor a test calls throws.
using System;
using System.Collections.Generic;
using System.Globalization;
using System.Linq;
using System.Runtime.InteropServices;
using System.Windows.Forms;
using EVLENOR;

namespace USBLCDXStub
{
    [ProgId("EVLENOR.USBLCDX")]
    public class USBLCDX : Label, IUSBLCDX
    {
        public const int EepromSlave = 0x50;

        private readonly string[] rows = { "", "", "", "" };
        private readonly Dictionary<int, int> translations = new Dictionary<int, int>();
        private readonly Dictionary<int, byte[]> slaves = new Dictionary<int, byte[]>();
        private int nextRow;

        public USBLCDX()
        {
            DisplayOn = true;
            BorderStyle = BorderStyle.Fixed3D;
            Font = new System.Drawing.Font(System.Drawing.FontFamily.GenericMonospace, 8);
            CustomChars = new Dictionary<int, byte[]>();
        }

        public bool DisplayOn { get; private set; }

        public Dictionary<int, byte[]> CustomChars { get; private set; }

        /// <summary>The 256 registers of a 7-bit I2C slave address, 0 until written.</summary>
        public byte[] Registers(int slave)
        {
            byte[] registers;
            if (!slaves.TryGetValue(slave, out registers))
            {
                registers = new byte[256];
                slaves[slave] = registers;
            }
            return registers;
        }

        public string LCD_ROW1TEXT { get { return rows[0]; } set { SetRow(0, value); } }
        public string LCD_ROW2TEXT { get { return rows[1]; } set { SetRow(1, value); } }
        public string LCD_ROW3TEXT { get { return rows[2]; } set { SetRow(2, value); } }
        public string LCD_ROW4TEXT { get { return rows[3]; } set { SetRow(3, value); } }

        public int LCD_DeviceNo { get; set; }

        public int LCD_Columns { get { return 20; } set { throw new NotSupportedException(); } }

        public TxI2C_Speed I2C_Speed { get; set; }

        public void LCD_Print(object Value)
        {
            SetRow(nextRow, Convert.ToString(Value, CultureInfo.CurrentCulture));
            nextRow = (nextRow + 1) % rows.Length;
        }

        public void LCD_WriteToControlRegister(int Command)
        {
            if ((Command & ~7) == 8)
            {
                DisplayOn = (Command & 4) != 0;
                ShowRows();
            }
        }

        public void LCD_ClearCharTranslations()
        {
            translations.Clear();
        }

        public void LCD_AddCharTranslation(int FromChar, int ToChar)
        {
            translations[FromChar] = ToChar;
        }

        public void LCD_DefineCustomChar(int CharNo, object CustomData)
        {
            CustomChars[CharNo] = ParseHex(CustomData);
        }

        public void I2C_Write(int Slave, int Reg, int Data)
        {
            Registers(Slave)[Reg & 0xFF] = (byte)Data;
        }

        public void I2C_Stream(object WriteData, int ReadLen, ref object ReadData)
        {
            byte[] bytes = ParseHex(WriteData);
            byte[] registers = Registers(bytes[0] >> 1);
            int pointer = bytes.Length > 1 ? bytes[1] : 0;
            WriteBytes(registers, pointer, bytes.Skip(2));
            ReadData = ReadHex(registers, pointer, ReadLen);
        }

        public void I2C_ReadEEPROM(TxI2C_Epromtype Eprom, int Addr, int Len, ref object Data)
        {
            Data = ReadHex(Registers(EepromSlave), Addr, Len);
        }

        public void I2C_WriteEEPROM(TxI2C_Epromtype Eprom, int Addr, object Data)
        {
            WriteBytes(Registers(EepromSlave), Addr, ParseHex(Data));
        }

        public void HexToValue(object Hex, ref int Value)
        {
            Value = Convert.ToInt32(Convert.ToString(Hex).Trim(), 16);
        }

        stdole.IFontDisp IUSBLCDX.get_Font() { throw new NotSupportedException(); }
        void IUSBLCDX.let_Font(stdole.IFontDisp Value) { throw new NotSupportedException(); }
        void IUSBLCDX.set_Font(ref stdole.IFontDisp Value) { throw new NotSupportedException(); }
        public void LCD_WriteToDataRegister(int Data) { throw new NotSupportedException(); }
        public void I2C_Read(int Slave, int Reg, ref object Data) { throw new NotSupportedException(); }
        public void I2C_ReadEEPROMbyte(TxI2C_Epromtype Eprom, int Addr, ref int Data) { throw new NotSupportedException(); }

        private void SetRow(int row, string text)
        {
            rows[row] = new string((text ?? "").Select(c => translations.ContainsKey(c) ? (char)translations[c] : c).ToArray());
            ShowRows();
        }

        private void ShowRows()
        {
            Text = DisplayOn ? string.Join(Environment.NewLine, rows) : "";
        }

        private static byte[] ParseHex(object hex)
        {
            return Convert.ToString(hex).Split(new[] { ' ' }, StringSplitOptions.RemoveEmptyEntries)
                .Select(b => Convert.ToByte(b, 16)).ToArray();
        }

        private static void WriteBytes(byte[] registers, int from, IEnumerable<byte> bytes)
        {
            foreach (byte b in bytes)
            {
                registers[from++ & 0xFF] = b;
            }
        }

        private static string ReadHex(byte[] registers, int from, int count)
        {
            return string.Join(" ", Enumerable.Range(from, count).Select(r => registers[r & 0xFF].ToString("X2")));
        }
    }
}
