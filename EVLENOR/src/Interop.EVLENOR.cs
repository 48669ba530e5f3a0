/*
 * Declares the .NET view of a COM control: enums that cross as integers, a dispatch event
 * interface with matching delegates, and a class whose extern members forward each call to the
 * control by DispId. Callers write new USBLCDX(); the CoClass attribute makes that construct
 * USBLCDXClass, which activates the COM object registered under that class's Guid. Arguments cross
 * the boundary as ints, BSTR strings and VARIANTs, and read results come back through ref
 * parameters rather than return values. The .NET side keeps no state of its own, so every property
 * read or write is a call into the COM object.
 */
using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace EVLENOR
{
    /// <summary>
    /// Members carry no explicit values, so COM sees them as 0 upward in declaration order;
    /// inserting or reordering one changes the number the control receives.
    /// </summary>
    [Guid("F54EA713-A4F4-4D8F-B348-A28ADB760E57")]
    public enum TxI2C_Epromtype
    {
        /// <summary>
        /// eprom24C01 is 0 and each later member is one more, so eprom24C4096 is 12; the EEPROM
        /// methods of USBLCDXClass pass this number to the control.
        /// </summary>
        eprom24C01,
        eprom24C02,
        eprom24C04,
        eprom24C08,
        eprom24C16,
        eprom24C32,
        eprom24C64,
        eprom24C128,
        eprom24C256,
        eprom24C512,
        eprom24C1024,
        eprom24C2048,
        eprom24C4096
    }

    /// <summary>
    /// mbLeft is 0, mbRight 1 and mbMiddle 2 as COM sees them.
    /// </summary>
    [Guid("6DD4EB99-032F-4ED8-B104-E0DEFACB179B")]
    public enum TxMouseButton
    {
        mbLeft,
        mbRight,
        mbMiddle
    }

    /// <summary>
    /// poNone is 0, poProportional 1 and poPrintToFit 2.
    /// </summary>
    [Guid("513E4165-CA3D-4D6E-A2A5-25B4E002E6B0")]
    public enum TxPrintScale
    {
        poNone,
        poProportional,
        poPrintToFit
    }

    /// <summary>
    /// afbNone is 0 up to afbRaised at 3.
    /// </summary>
    [Guid("0FA17B05-CBA9-4E15-8333-907BD4884C5F")]
    public enum TxActiveFormBorderStyle
    {
        afbNone,
        afbSingle,
        afbSunken,
        afbRaised
    }

    /// <summary>
    /// I2C_Slow_20kHz is 0 and I2C_High_750kHz is 3; the I2C_Speed property of USBLCDXClass sends
    /// this number to the control, so the order must match the type library.
    /// </summary>
    [Guid("C368A933-61A3-4D61-BD6D-3F2845589EF5")]
    public enum TxI2C_Speed
    {
        I2C_Slow_20kHz,
        I2C_Normal_100kHz,
        I2C_Fast_400kHz,
        I2C_High_750kHz
    }

    /// <summary>
    /// pmNone is 0, pmAuto 1 and pmExplicit 2.
    /// </summary>
    [Guid("13E34588-E680-4C93-823C-0E558EBD3FD8")]
    public enum TxPopupMode
    {
        pmNone,
        pmAuto,
        pmExplicit
    }

    /// <summary>
    /// Dispatch-only event interface: the control fires these by DispId, so the DispId values, not
    /// the method names or their order, must match the type library.
    /// </summary>
    [ComImport]
    [Guid("CCA105D4-0627-49C3-8181-D097ED4B5A30")]
    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    [TypeLibType(TypeLibTypeFlags.FDispatchable)]
    public interface IUSBLCDXEvents
    {
        /// <summary>
        /// PreserveSig tells the runtime not to rewrite the signature into an HRESULT-returning
        /// form; every event here follows the same pattern, with DispIds 201 to 210.
        /// </summary>
        [PreserveSig]
        [DispId(201)]
        void OnActivate();

        [PreserveSig]
        [DispId(202)]
        void OnClick();

        [PreserveSig]
        [DispId(203)]
        void OnCreate();

        [PreserveSig]
        [DispId(204)]
        void OnDblClick();

        /// <summary>
        /// The delegates below list Deactivate before Destroy, but only these DispIds, 205 here and
        /// 206 for OnDeactivate, decide which event the control fires.
        /// </summary>
        [PreserveSig]
        [DispId(205)]
        void OnDestroy();

        [PreserveSig]
        [DispId(206)]
        void OnDeactivate();

        /// <summary>
        /// Key is passed by reference so a handler can replace or alter the key code and the
        /// control reads the changed value back.
        /// </summary>
        [PreserveSig]
        [DispId(207)]
        void OnKeyPress([In] [Out] ref short Key);

        [PreserveSig]
        [DispId(208)]
        void OnMouseEnter();

        [PreserveSig]
        [DispId(209)]
        void OnMouseLeave();

        [PreserveSig]
        [DispId(210)]
        void OnPaint();
    }

    /// <summary>
    /// ComVisible(false) keeps the delegates out of type library export and COM registration. There
    /// is one delegate per event, and each has the same parameter list as its IUSBLCDXEvents
    /// method.
    /// </summary>
    [ComVisible(false)]
    public delegate void IUSBLCDXEvents_OnActivateEventHandler();

    [ComVisible(false)]
    public delegate void IUSBLCDXEvents_OnClickEventHandler();

    [ComVisible(false)]
    public delegate void IUSBLCDXEvents_OnCreateEventHandler();

    [ComVisible(false)]
    public delegate void IUSBLCDXEvents_OnDblClickEventHandler();

    [ComVisible(false)]
    public delegate void IUSBLCDXEvents_OnDeactivateEventHandler();

    [ComVisible(false)]
    public delegate void IUSBLCDXEvents_OnDestroyEventHandler();

    /// <summary>
    /// Handlers get the same by-reference key as the COM event, so a change made here travels back
    /// to the control.
    /// </summary>
    [ComVisible(false)]
    public delegate void IUSBLCDXEvents_OnKeyPressEventHandler([In] [Out] ref short Key);

    [ComVisible(false)]
    public delegate void IUSBLCDXEvents_OnMouseEnterEventHandler();

    [ComVisible(false)]
    public delegate void IUSBLCDXEvents_OnMouseLeaveEventHandler();

    [ComVisible(false)]
    public delegate void IUSBLCDXEvents_OnPaintEventHandler();

    /// <summary>
    /// The control's event interface as .NET sees it; Form1 handles no event of the control, so it
    /// declares none.
    /// </summary>
    [ComVisible(false)]
    public interface IUSBLCDXEvents_Event
    {
    }

    /// <summary>
    /// Coclass interface: the control's default interface with its events, created as USBLCDXClass.
    /// </summary>
    [ComImport]
    [Guid("57AAC5D8-8C09-4AC9-8476-0E3202BA6166")]
    [CoClass(typeof(USBLCDXClass))]
    public interface USBLCDX : IUSBLCDX, IUSBLCDXEvents_Event
    {
    }

    /// <summary>
    /// ComImport with extern members means the class has no managed bodies, and creating it
    /// activates the COM class registered under this Guid. ClassInterfaceType.None means no class
    /// interface is generated, so calls go through the listed interfaces. ComSourceInterfaces names
    /// the event interface by full type name, with the list ended by a double null. FControl and
    /// FCanCreate mark it as a creatable control.
    /// </summary>
    [ComImport]
    [ClassInterface(ClassInterfaceType.None)]
    [ComSourceInterfaces("EVLENOR.IUSBLCDXEvents\0\0")]
    [Guid("32F7D76C-7571-4142-8C35-A78F5CCE120D")]
    [TypeLibType(TypeLibTypeFlags.FCanCreate | TypeLibTypeFlags.FControl)]
    public class USBLCDXClass : IUSBLCDX, USBLCDX, IUSBLCDXEvents_Event
    {
        /// <summary>
        /// DispId -512 is the standard OLE dispatch id for a font property, so containers can bind
        /// it without knowing this control.
        /// </summary>
        [DispId(-512)]
        public virtual extern stdole.IFontDisp Font
        {
            // The getter and setter share DispId -512 because COM maps a property's get and put to
            // one dispatch id.
            [DispId(-512)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            [return: MarshalAs(UnmanagedType.Interface)]
            [return: ComAliasName("stdole.IFontDisp")]
            get;
            // This setter is the property-put form. The explicit let_Font and set_Font below reach
            // the same id.
            [DispId(-512)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            [param: In]
            [param: ComAliasName("stdole.IFontDisp")]
            [param: MarshalAs(UnmanagedType.Interface)]
            set;
        }

        /// <summary>
        /// IUSBLCDX declares the font's accessors as methods, which the property's accessors cannot
        /// implement, so they are implemented here explicitly with the same DispId.
        /// </summary>
        [DispId(-512)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Interface)]
        [return: ComAliasName("stdole.IFontDisp")]
        extern stdole.IFontDisp IUSBLCDX.get_Font();

        /// <summary>
        /// let_Font takes the font by value and set_Font takes it by reference; both target DispId
        /// -512, so every path to the font lands on the one property.
        /// </summary>
        [DispId(-512)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        extern void IUSBLCDX.let_Font([In] [MarshalAs(UnmanagedType.Interface)] [ComAliasName("stdole.IFontDisp")] stdole.IFontDisp Value);

        [DispId(-512)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        extern void IUSBLCDX.set_Font([In] [MarshalAs(UnmanagedType.Interface)] [ComAliasName("stdole.IFontDisp")] ref stdole.IFontDisp Value);

        /// <summary>
        /// All members below are implemented by the COM object; calls go through the runtime's
        /// interop layer, so their DispIds must stay as the type library defines them.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(235)]
        public virtual extern void LCD_Print([In] [MarshalAs(UnmanagedType.Struct)] object Value);

        /// <summary>
        /// DispIds are not in declaration order here: 234 follows 235 and precedes 236. Only the
        /// number, not the position, decides which control method runs.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(234)]
        public virtual extern void LCD_WriteToControlRegister([In] int Command);

        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(236)]
        public virtual extern void LCD_WriteToDataRegister([In] int Data);

        /// <summary>
        /// WriteData crosses as a VARIANT (UnmanagedType.Struct), and ReadLen is a plain int.
        /// ReadData is a by-reference VARIANT that the COM call can fill, so the read result
        /// arrives there, not as a return value, and the caller must pass a variable.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(237)]
        public virtual extern void I2C_Stream([In] [MarshalAs(UnmanagedType.Struct)] object WriteData, [In] int ReadLen, [In] [Out] [MarshalAs(UnmanagedType.Struct)] ref object ReadData);

        /// <summary>
        /// Slave, Reg and Data are three ints passed by value, and nothing comes back to the
        /// caller.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(238)]
        public virtual extern void I2C_Write([In] int Slave, [In] int Reg, [In] int Data);

        /// <summary>
        /// Data is an in/out VARIANT, so the caller's variable holds whatever the control writes
        /// into it after the call.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(239)]
        public virtual extern void I2C_Read([In] int Slave, [In] int Reg, [In] [Out] [MarshalAs(UnmanagedType.Struct)] ref object Data);

        /// <summary>
        /// Eprom marshals as its underlying int, for example eprom24C256 as 8. Addr and Len are
        /// ints, and the bytes read come back through the Data VARIANT.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(240)]
        public virtual extern void I2C_ReadEEPROM([In] TxI2C_Epromtype Eprom, [In] int Addr, [In] int Len, [In] [Out] [MarshalAs(UnmanagedType.Struct)] ref object Data);

        /// <summary>
        /// Unlike I2C_ReadEEPROM, Data here is input only and no length is passed alongside it.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(241)]
        public virtual extern void I2C_WriteEEPROM([In] TxI2C_Epromtype Eprom, [In] int Addr, [In] [MarshalAs(UnmanagedType.Struct)] object Data);

        /// <summary>
        /// Data is a ref int here rather than a VARIANT, so a single value comes back as an
        /// integer.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(242)]
        public virtual extern void I2C_ReadEEPROMbyte([In] TxI2C_Epromtype Eprom, [In] int Addr, [In] [Out] ref int Data);

        /// <summary>
        /// Hex goes in as a VARIANT and the result comes back in Value by reference; the method
        /// returns nothing.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(243)]
        public virtual extern void HexToValue([In] [MarshalAs(UnmanagedType.Struct)] object Hex, [In] [Out] ref int Value);

        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(244)]
        public virtual extern void LCD_ClearCharTranslations();

        /// <summary>
        /// FromChar and ToChar cross as two ints per call.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(245)]
        public virtual extern void LCD_AddCharTranslation([In] int FromChar, [In] int ToChar);

        /// <summary>
        /// CharNo is an int, and CustomData crosses as a VARIANT, so its element type is whatever
        /// the caller's object marshals to.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(246)]
        public virtual extern void LCD_DefineCustomChar([In] int CharNo, [In] [MarshalAs(UnmanagedType.Struct)] object CustomData);

        /// <summary>
        /// Row text marshals as BSTR in both directions. ROW1 to ROW4 use DispIds 247 to 250, one
        /// per property, with getter and setter sharing it.
        /// </summary>
        [DispId(247)]
        public virtual extern string LCD_ROW1TEXT
        {
            [DispId(247)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            [return: MarshalAs(UnmanagedType.BStr)]
            get;
            [DispId(247)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            [param: In]
            [param: MarshalAs(UnmanagedType.BStr)]
            set;
        }

        [DispId(248)]
        public virtual extern string LCD_ROW2TEXT
        {
            [DispId(248)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            [return: MarshalAs(UnmanagedType.BStr)]
            get;
            [DispId(248)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            [param: In]
            [param: MarshalAs(UnmanagedType.BStr)]
            set;
        }

        [DispId(249)]
        public virtual extern string LCD_ROW3TEXT
        {
            [DispId(249)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            [return: MarshalAs(UnmanagedType.BStr)]
            get;
            [DispId(249)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            [param: In]
            [param: MarshalAs(UnmanagedType.BStr)]
            set;
        }

        [DispId(250)]
        public virtual extern string LCD_ROW4TEXT
        {
            [DispId(250)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            [return: MarshalAs(UnmanagedType.BStr)]
            get;
            [DispId(250)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            [param: In]
            [param: MarshalAs(UnmanagedType.BStr)]
            set;
        }

        /// <summary>
        /// LCD_DeviceNo is an int property; reading it asks the control for its current value each
        /// time.
        /// </summary>
        [DispId(251)]
        public virtual extern int LCD_DeviceNo
        {
            [DispId(251)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
            [DispId(251)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            [param: In]
            set;
        }

        /// <summary>
        /// LCD_Columns is an int property; both read and write go to the control through DispId
        /// 252.
        /// </summary>
        [DispId(252)]
        public virtual extern int LCD_Columns
        {
            [DispId(252)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
            [DispId(252)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            [param: In]
            set;
        }

        /// <summary>
        /// The enum crosses as its int value, 0 to 3, as laid out in TxI2C_Speed.
        /// </summary>
        [DispId(253)]
        public virtual extern TxI2C_Speed I2C_Speed
        {
            [DispId(253)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
            [DispId(253)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            [param: In]
            set;
        }
    }
}
