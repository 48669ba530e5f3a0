/*
 * Declares the managed view of a COM control, IUSBLCDX, which offers LCD text and register writes,
 * I2C and EEPROM transfers and a few settings through dual dispatch. It also declares a hidden
 * sink class for the control's events. Calls on the interface go straight through COM interop: the
 * runtime resolves each member against the COM object and marshals arguments as the attributes on
 * each parameter say. Events run the other way: each IUSBLCDXEvents method called on
 * IUSBLCDXEvents_SinkHelper is forwarded to the delegate in its matching public field, if one is
 * set. The sink keeps no state beyond those delegates and a cookie field.
 */
namespace EVLENOR {
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;
    
    
    /// <summary>
    /// ComImport with a Guid makes the runtime use that GUID as the interface ID when it queries
    /// the COM object, and FDual with FDispatchable marks the interface as callable both through
    /// its vtable and through IDispatch. The declaration order of the members sets the vtable
    /// slots, so reordering, inserting or removing members breaks calls made through the vtable.
    /// </summary>
    [ComImportAttribute()]
    [GuidAttribute("57AAC5D8-8C09-4AC9-8476-0E3202BA6166")]
    [TypeLibTypeAttribute(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FDispatchable)]
    public interface IUSBLCDX {
        
        /// <summary>
        /// DispId -512 is the standard stock Font property identifier, and the getter hands back
        /// the control's IFontDisp interface pointer.
        /// </summary>
        [DispIdAttribute(-512)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Interface)]
        [return: ComAliasNameAttribute("stdole.IFontDisp")]
        stdole.IFontDisp get_Font();

        /// <summary>
        /// let_Font and set_Font share DispId -512 as the property put and putref halves: let
        /// passes the font by value, set passes it by ref. Each is its own vtable entry, so both
        /// must stay even if only one is used.
        /// </summary>
        [DispIdAttribute(-512)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        void let_Font(
                        [In()] 
                        [MarshalAs(UnmanagedType.Interface)] 
                        [ComAliasNameAttribute("stdole.IFontDisp")] 
                        stdole.IFontDisp Value);

        [DispIdAttribute(-512)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        void set_Font(
                        [In()] 
                        [MarshalAs(UnmanagedType.Interface)] 
                        [ComAliasNameAttribute("stdole.IFontDisp")] 
                        ref stdole.IFontDisp Value);

        /// <summary>
        /// Value is marshalled as a VARIANT, so the caller may pass any type the control accepts
        /// rather than only a string.
        /// </summary>
        [DispIdAttribute(235)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        void LCD_Print(
                        [MarshalAs(UnmanagedType.Struct)] 
                        [In()] 
                        object Value);

        /// <summary>
        /// DispIds do not follow declaration order (234 here, 235 on LCD_Print above). Each one
        /// must match the control's own identifier, not its position in this interface.
        /// </summary>
        [DispIdAttribute(234)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        void LCD_WriteToControlRegister(
                        [In()] 
                        int Command);

        [DispIdAttribute(236)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        void LCD_WriteToDataRegister(
                        [In()] 
                        int Data);

        /// <summary>
        /// WriteData is sent as an in-only VARIANT and ReadLen as a 32-bit int. ReadData is
        /// marshalled both ways, so whatever VARIANT it holds after the call is copied back into
        /// the caller's variable.
        /// </summary>
        [DispIdAttribute(237)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        void I2C_Stream(
                        [MarshalAs(UnmanagedType.Struct)] 
                        [In()] 
                        object WriteData, 
                        [In()] 
                        int ReadLen, 
                        [MarshalAs(UnmanagedType.Struct)] 
                        [In()] 
                        [Out()] 
                        ref object ReadData);

        /// <summary>
        /// All three arguments are plain 32-bit ints passed by value, and nothing is returned to
        /// the caller.
        /// </summary>
        [DispIdAttribute(238)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        void I2C_Write(
                        [In()] 
                        int Slave, 
                        [In()] 
                        int Reg, 
                        [In()] 
                        int Data);

        /// <summary>
        /// Data is an in/out VARIANT: the caller passes a variable, and its content after the call
        /// is marshalled back into that variable.
        /// </summary>
        [DispIdAttribute(239)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        void I2C_Read(
                        [In()] 
                        int Slave, 
                        [In()] 
                        int Reg, 
                        [MarshalAs(UnmanagedType.Struct)] 
                        [In()] 
                        [Out()] 
                        ref object Data);

        /// <summary>
        /// The Eprom enum travels as its underlying integer value. Addr and Len are by-value ints,
        /// and Data comes back to the caller as an in/out VARIANT.
        /// </summary>
        [DispIdAttribute(240)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        void I2C_ReadEEPROM(
                        [In()] 
                        TxI2C_Epromtype Eprom, 
                        [In()] 
                        int Addr, 
                        [In()] 
                        int Len, 
                        [MarshalAs(UnmanagedType.Struct)] 
                        [In()] 
                        [Out()] 
                        ref object Data);

        /// <summary>
        /// Unlike the read call, Data here is an in-only VARIANT, so no value flows back to the
        /// caller.
        /// </summary>
        [DispIdAttribute(241)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        void I2C_WriteEEPROM(
                        [In()] 
                        TxI2C_Epromtype Eprom, 
                        [In()] 
                        int Addr, 
                        [MarshalAs(UnmanagedType.Struct)] 
                        [In()] 
                        object Data);

        /// <summary>
        /// This byte-sized read uses ref int instead of a VARIANT, so the caller's int variable
        /// receives the result directly.
        /// </summary>
        [DispIdAttribute(242)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        void I2C_ReadEEPROMbyte(
                        [In()] 
                        TxI2C_Epromtype Eprom, 
                        [In()] 
                        int Addr, 
                        [In()] 
                        [Out()] 
                        ref int Data);

        /// <summary>
        /// Hex is an in-only VARIANT, so any type the control accepts can be passed. Value is an
        /// in/out int whose content after the call is copied back to the caller.
        /// </summary>
        [DispIdAttribute(243)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        void HexToValue(
                        [MarshalAs(UnmanagedType.Struct)] 
                        [In()] 
                        object Hex, 
                        [In()] 
                        [Out()] 
                        ref int Value);

        /// <summary>
        /// Takes no arguments and returns nothing.
        /// </summary>
        [DispIdAttribute(244)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        void LCD_ClearCharTranslations();

        /// <summary>
        /// Both characters are passed as by-value 32-bit ints, not as chars or strings.
        /// </summary>
        [DispIdAttribute(245)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        void LCD_AddCharTranslation(
                        [In()] 
                        int FromChar, 
                        [In()] 
                        int ToChar);

        /// <summary>
        /// CharNo is a by-value int, and CustomData is an in-only VARIANT, so arrays or other
        /// VARIANT types can be passed.
        /// </summary>
        [DispIdAttribute(246)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        void LCD_DefineCustomChar(
                        [In()] 
                        int CharNo, 
                        [MarshalAs(UnmanagedType.Struct)] 
                        [In()] 
                        object CustomData);

        /// <summary>
        /// The four row text properties (DispIds 247 to 250) marshal strings as BSTR in both
        /// directions. Each getter and setter shares its property's DispId, as COM property get/put
        /// pairs do.
        /// </summary>
        [DispIdAttribute(247)]
        string LCD_ROW1TEXT {
            [DispIdAttribute(247)]
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            [return: MarshalAs(UnmanagedType.BStr)]
            get;
            [DispIdAttribute(247)]
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            [param: In()]
            [param: MarshalAs(UnmanagedType.BStr)]
            set;
        }

        [DispIdAttribute(248)]
        string LCD_ROW2TEXT {
            [DispIdAttribute(248)]
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            [return: MarshalAs(UnmanagedType.BStr)]
            get;
            [DispIdAttribute(248)]
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            [param: In()]
            [param: MarshalAs(UnmanagedType.BStr)]
            set;
        }

        [DispIdAttribute(249)]
        string LCD_ROW3TEXT {
            [DispIdAttribute(249)]
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            [return: MarshalAs(UnmanagedType.BStr)]
            get;
            [DispIdAttribute(249)]
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            [param: In()]
            [param: MarshalAs(UnmanagedType.BStr)]
            set;
        }

        [DispIdAttribute(250)]
        string LCD_ROW4TEXT {
            [DispIdAttribute(250)]
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            [return: MarshalAs(UnmanagedType.BStr)]
            get;
            [DispIdAttribute(250)]
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            [param: In()]
            [param: MarshalAs(UnmanagedType.BStr)]
            set;
        }

        /// <summary>
        /// Plain int properties need no MarshalAs, because a C# int maps directly to a 32-bit COM
        /// integer.
        /// </summary>
        [DispIdAttribute(251)]
        int LCD_DeviceNo {
            [DispIdAttribute(251)]
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            get;
            [DispIdAttribute(251)]
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            [param: In()]
            set;
        }

        [DispIdAttribute(252)]
        int LCD_Columns {
            [DispIdAttribute(252)]
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            get;
            [DispIdAttribute(252)]
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            [param: In()]
            set;
        }

        /// <summary>
        /// The TxI2C_Speed enum is marshalled as its underlying integer value for both get and set.
        /// </summary>
        [DispIdAttribute(253)]
        TxI2C_Speed I2C_Speed {
            [DispIdAttribute(253)]
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            get;
            [DispIdAttribute(253)]
            [MethodImplAttribute(MethodImplOptions.InternalCall)]
            [param: In()]
            set;
        }
    }

    /// <summary>
    /// FHidden hides the class from type library browsers. ClassInterfaceType.None stops a class
    /// interface from being generated, so COM sees only IUSBLCDXEvents on instances of this class.
    /// </summary>
    [TypeLibTypeAttribute(TypeLibTypeFlags.FHidden)]
    [ClassInterfaceAttribute(ClassInterfaceType.None)]
    public sealed class IUSBLCDXEvents_SinkHelper : IUSBLCDXEvents {
        
        /// <summary>
        /// Starts at zero, and nothing in this class reads or changes it. Being public, other code
        /// can store and read a value here.
        /// </summary>
        public int m_dwCookie;
        
        /// <summary>
        /// Each delegate field is public and null until outside code assigns it. While a field is
        /// null, the matching event method does nothing.
        /// </summary>
        public IUSBLCDXEvents_OnActivateEventHandler m_OnActivateDelegate;
        
        public IUSBLCDXEvents_OnClickEventHandler m_OnClickDelegate;
        
        public IUSBLCDXEvents_OnCreateEventHandler m_OnCreateDelegate;
        
        public IUSBLCDXEvents_OnDblClickEventHandler m_OnDblClickDelegate;
        
        public IUSBLCDXEvents_OnDestroyEventHandler m_OnDestroyDelegate;
        
        public IUSBLCDXEvents_OnDeactivateEventHandler m_OnDeactivateDelegate;
        
        public IUSBLCDXEvents_OnKeyPressEventHandler m_OnKeyPressDelegate;
        
        public IUSBLCDXEvents_OnMouseEnterEventHandler m_OnMouseEnterDelegate;
        
        public IUSBLCDXEvents_OnMouseLeaveEventHandler m_OnMouseLeaveDelegate;
        
        public IUSBLCDXEvents_OnPaintEventHandler m_OnPaintDelegate;
        
        /// <summary>
        /// Being internal, only code in this assembly can create a sink. It resets each field to
        /// zero or null, the same values the runtime would give by default.
        /// </summary>
        internal IUSBLCDXEvents_SinkHelper() {
            this.m_dwCookie = 0;
            this.m_OnActivateDelegate = null;
            this.m_OnClickDelegate = null;
            this.m_OnCreateDelegate = null;
            this.m_OnDblClickDelegate = null;
            this.m_OnDestroyDelegate = null;
            this.m_OnDeactivateDelegate = null;
            this.m_OnKeyPressDelegate = null;
            this.m_OnMouseEnterDelegate = null;
            this.m_OnMouseLeaveDelegate = null;
            this.m_OnPaintDelegate = null;
        }
        
        /// <summary>
        /// Each forwarder follows the same pattern: invoke the delegate if it is set, otherwise
        /// return silently. Any exception the delegate throws propagates to whoever called the
        /// event method.
        /// </summary>
        public void OnActivate() {
            if ((this.m_OnActivateDelegate != null)) {
                this.m_OnActivateDelegate();
                return;
            }
        }
        
        public void OnClick() {
            if ((this.m_OnClickDelegate != null)) {
                this.m_OnClickDelegate();
                return;
            }
        }
        
        public void OnCreate() {
            if ((this.m_OnCreateDelegate != null)) {
                this.m_OnCreateDelegate();
                return;
            }
        }
        
        public void OnDblClick() {
            if ((this.m_OnDblClickDelegate != null)) {
                this.m_OnDblClickDelegate();
                return;
            }
        }
        
        /// <summary>
        /// Takes no arguments, so the handler gets no detail beyond the fact that the event fired.
        /// </summary>
        public void OnDestroy() {
            if ((this.m_OnDestroyDelegate != null)) {
                this.m_OnDestroyDelegate();
                return;
            }
        }
        
        public void OnDeactivate() {
            if ((this.m_OnDeactivateDelegate != null)) {
                this.m_OnDeactivateDelegate();
                return;
            }
        }
        
        /// <summary>
        /// The handler receives the caller's short by ref, so any change it makes is visible to the
        /// caller after return. With no handler set, a stays unchanged.
        /// </summary>
        public void OnKeyPress(ref short a) {
            if ((this.m_OnKeyPressDelegate != null)) {
                this.m_OnKeyPressDelegate(ref a);
                return;
            }
        }
        
        public void OnMouseEnter() {
            if ((this.m_OnMouseEnterDelegate != null)) {
                this.m_OnMouseEnterDelegate();
                return;
            }
        }
        
        public void OnMouseLeave() {
            if ((this.m_OnMouseLeaveDelegate != null)) {
                this.m_OnMouseLeaveDelegate();
                return;
            }
        }
        
        /// <summary>
        /// Like every other forwarder here except OnKeyPress, this passes no arguments and returns
        /// nothing to the caller.
        /// </summary>
        public void OnPaint() {
            if ((this.m_OnPaintDelegate != null)) {
                this.m_OnPaintDelegate();
                return;
            }
        }
    }
}
