/*
 * Wraps a COM display and I2C control so that Windows Forms code can place it on a form and use it
 * as an ordinary Control. Nothing is created until EndInit, which the designer calls after
 * BeginInit. Until then the ocx field is null, so every property and method here throws
 * NullReferenceException, since each one only forwards its arguments and results.
 */
namespace AxEVLENOR {
    using System.Windows.Forms;
    
    
    /// <summary>
    /// Form1's host of the display control: each member hands on to the control through IUSBLCDX.
    /// The control is created by its ProgId when the designer's initialization ends, and where it
    /// is itself a Control it is shown inside, filling this one.
    /// </summary>
    public class AxUSBLCDX : Control, System.ComponentModel.ISupportInitialize {
        
        /// <summary>
        /// Assigned only in EndInit, and replaced by a new object each time EndInit runs.
        /// </summary>
        private EVLENOR.IUSBLCDX ocx;
        
        private AxHost.State ocxState;
        
        public AxHost.State OcxState {
            get {
                return this.ocxState;
            }
            set {
                this.ocxState = value;
            }
        }
        
        /// <summary>
        /// No value is cached here. Each get asks the control afresh, so a value the control
        /// changes on its own shows up on the next read, and each set reaches the control at once.
        /// </summary>
        public virtual string LCD_ROW1TEXT {
            get {
                return this.ocx.LCD_ROW1TEXT;
            }
            set {
                this.ocx.LCD_ROW1TEXT = value;
            }
        }
        
        public virtual string LCD_ROW2TEXT {
            get {
                return this.ocx.LCD_ROW2TEXT;
            }
            set {
                this.ocx.LCD_ROW2TEXT = value;
            }
        }
        
        public virtual string LCD_ROW3TEXT {
            get {
                return this.ocx.LCD_ROW3TEXT;
            }
            set {
                this.ocx.LCD_ROW3TEXT = value;
            }
        }
        
        public virtual string LCD_ROW4TEXT {
            get {
                return this.ocx.LCD_ROW4TEXT;
            }
            set {
                this.ocx.LCD_ROW4TEXT = value;
            }
        }
        
        public virtual int LCD_DeviceNo {
            get {
                return this.ocx.LCD_DeviceNo;
            }
            set {
                this.ocx.LCD_DeviceNo = value;
            }
        }
        
        public virtual int LCD_Columns {
            get {
                return this.ocx.LCD_Columns;
            }
            set {
                this.ocx.LCD_Columns = value;
            }
        }
        
        public virtual EVLENOR.TxI2C_Speed I2C_Speed {
            get {
                return this.ocx.I2C_Speed;
            }
            set {
                this.ocx.I2C_Speed = value;
            }
        }
        
        /// <summary>
        /// Keeps no state: all creation waits for EndInit, so property values set between the two
        /// calls cannot be held here.
        /// </summary>
        public void BeginInit() {
        }
        
        public void EndInit() {
            // An empty server name asks for the object on the local machine. CreateObject throws
            // if the ProgId cannot be created, and the cast throws InvalidCastException if the
            // object lacks IUSBLCDX.
            this.ocx = (EVLENOR.IUSBLCDX)Microsoft.VisualBasic.Interaction.CreateObject("EVLENOR.USBLCDX", "");
            // For a plain COM object that is not a managed Control, 'as' gives null. Nothing is
            // then shown inside the host, but every member still forwards to the object.
            Control control = this.ocx as Control;
            if (control != null) {
                // Fill keeps the child the same size as this host whenever the host is resized.
                control.Dock = DockStyle.Fill;
                // As a child, the control is drawn inside this host and is disposed along with it.
                this.Controls.Add(control);
            }
        }
        
        /// <summary>
        /// The argument travels as an object, unconverted, so any formatting of numbers or other
        /// types is left to the control.
        /// </summary>
        public virtual void LCD_Print(object value) {
            this.ocx.LCD_Print(value);
        }
        
        public virtual void LCD_WriteToControlRegister(int command) {
            this.ocx.LCD_WriteToControlRegister(command);
        }
        
        /// <summary>
        /// readData is passed by reference, so whatever the control stores in it reaches the
        /// caller's variable.
        /// </summary>
        public virtual void I2C_Stream(object writeData, int readLen, ref object readData) {
            this.ocx.I2C_Stream(writeData, readLen, ref readData);
        }
        
        public virtual void I2C_Write(int slave, int reg, int data) {
            this.ocx.I2C_Write(slave, reg, data);
        }
        
        /// <summary>
        /// data is returned through the reference in the same way as I2C_Stream's readData.
        /// </summary>
        public virtual void I2C_ReadEEPROM(EVLENOR.TxI2C_Epromtype eprom, int addr, int len, ref object data) {
            this.ocx.I2C_ReadEEPROM(eprom, addr, len, ref data);
        }
        
        public virtual void I2C_WriteEEPROM(EVLENOR.TxI2C_Epromtype eprom, int addr, object data) {
            this.ocx.I2C_WriteEEPROM(eprom, addr, data);
        }
        
        /// <summary>
        /// The result comes back only through value, which is handed to the control by reference.
        /// </summary>
        public virtual void HexToValue(object hex, ref int value) {
            this.ocx.HexToValue(hex, ref value);
        }
        
        public virtual void LCD_ClearCharTranslations() {
            this.ocx.LCD_ClearCharTranslations();
        }
        
        public virtual void LCD_AddCharTranslation(int fromChar, int toChar) {
            this.ocx.LCD_AddCharTranslation(fromChar, toChar);
        }
        
        public virtual void LCD_DefineCustomChar(int charNo, object customData) {
            this.ocx.LCD_DefineCustomChar(charNo, customData);
        }
    }
}
