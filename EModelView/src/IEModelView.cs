/*
 * Declares the COM interop surface for a model-viewing control: a dual dispatch interface that
 * clients call, an event dispinterface that a sink implements so the control can call back, an
 * empty application-events dispinterface, and one delegate per control event with a matching
 * signature. Each method is bound by its DispId, not by its name or position in the interface.
 * Getter and setter pairs that share a DispId together form one indexed COM property. Strings
 * cross the boundary as BSTRs, and objects passed as IDispatch cross as dispatch pointers.
 */
namespace EModelView {
    using System.Runtime.InteropServices;
    
    
    /// <summary>
    /// IEModelViewControl Interface
    /// </summary>
    [ComImport()]
    [TypeLibType(TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FDual)]
    [Guid("7EDD877A-EF22-4051-BF0A-5D04A8580088")]
    public interface IEModelViewControl {
        /// <summary>
        /// Returns a configuration's name from an integer index, marshalled back as a BSTR;
        /// ShowConfiguration takes an index parameter of the same name.
        /// </summary>
        [DispId(8)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string get_ConfigurationName([In()] int ConfigurationIndex);
        
        /// <summary>
        /// All five arguments are positional under one DispId, so their order here must match the
        /// control's; in COM interfaces a C# bool marshals by default as VARIANT_BOOL.
        /// </summary>
        [DispId(16)]
        void OpenDoc([In()] [MarshalAs(UnmanagedType.BStr)] string FileName, [In()] bool IsTemp, [In()] bool PromptToSave, [In()] bool ReadOnly, [In()] [MarshalAs(UnmanagedType.BStr)] string CommandString);
        
        /// <summary>
        /// The argument is marshalled as IDispatch, so the caller must pass a COM object that
        /// exposes IDispatch, not a string of XML text.
        /// </summary>
        [DispId(17)]
        void LoadXMLBuffer([In()] [MarshalAs(UnmanagedType.IDispatch)] object XMLDoc);
        
        /// <summary>
        /// SaveName and the SaveAs flag travel together with a free-form command string, which is
        /// passed on unchanged as a BSTR.
        /// </summary>
        [DispId(18)]
        void Save([In()] [MarshalAs(UnmanagedType.BStr)] string SaveName, [In()] bool SaveAs, [In()] [MarshalAs(UnmanagedType.BStr)] string CommandString);
        
        /// <summary>
        /// TypeLibFunc's FHidden flag marks this member hidden in the type library, so browsers and
        /// IntelliSense may omit it even though it stays callable.
        /// </summary>
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [DispId(19)]
        void Print([In()] bool ShowDialogue, [In()] [MarshalAs(UnmanagedType.BStr)] string ParametersString);
        
        [DispId(20)]
        void ShowConfiguration([In()] int ConfigurationIndex);
        
        [DispId(21)]
        void ShowSheet([In()] int SheetIndex);
        
        [DispId(22)]
        void Animate([In()] EMVAnimateAction Animating);
        
        /// <summary>
        /// get_EnableFeature and set_EnableFeature share DispId 23, so a late-bound client sees
        /// them as a single indexed EnableFeature property keyed by an EMVEnableFeatures value.
        /// </summary>
        [DispId(23)]
        bool get_EnableFeature([In()] EMVEnableFeatures feature);
        
        /// <summary>
        /// The setter takes the same key as the getter, followed by the new value as its last
        /// parameter.
        /// </summary>
        [DispId(23)]
        void set_EnableFeature([In()] EMVEnableFeatures feature, [In()] bool newVal);
        
        [DispId(24)]
        void ShowHelp();
        
        [DispId(25)]
        void ShowSend();
        
        [DispId(26)]
        void Refresh();
        
        [DispId(27)]
        void OpenMarkupFile([In()] [MarshalAs(UnmanagedType.BStr)] string inFileName);
        
        /// <summary>
        /// The returned int is the tooltip ID that ShowTooltip, HideTooltip and the TipTitle,
        /// TipText, ShowTipAtMousePosition and coordinate accessors all take; for example, if it
        /// returns 5, set_TipTitle(5, "Bolt") retitles that tip.
        /// </summary>
        [DispId(30)]
        int CreateTooltip([In()] [MarshalAs(UnmanagedType.BStr)] string TipTitle, [In()] [MarshalAs(UnmanagedType.BStr)] string TipText, [In()] bool ShowAtMousePosition, [In()] int XCoordinate, [In()] int YCoordinate);
        
        /// <summary>
        /// Acts on one tooltip by the ID from CreateTooltip, whereas ShowAllTooltips and
        /// HideAllTooltips take no ID.
        /// </summary>
        [DispId(31)]
        void ShowTooltip([In()] int TooltipID);
        
        [DispId(32)]
        void HideTooltip([In()] int TooltipID);
        
        [DispId(33)]
        void ShowAllTooltips();
        
        [DispId(34)]
        void HideAllTooltips();
        
        /// <summary>
        /// The setter is declared before its getter; both use DispId 36, and the tooltip ID serves
        /// as the property index.
        /// </summary>
        [DispId(36)]
        void set_TipTitle([In()] int TooltipID, [In()] [MarshalAs(UnmanagedType.BStr)] string TipTitle);
        
        [DispId(36)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string get_TipTitle([In()] int TooltipID);
        
        [DispId(37)]
        void set_TipText([In()] int TooltipID, [In()] [MarshalAs(UnmanagedType.BStr)] string TipText);
        
        [DispId(37)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string get_TipText([In()] int TooltipID);
        
        /// <summary>
        /// The flag stored here presumably chooses between the mouse position and the X and Y
        /// coordinates set by DispIds 39 and 40, mirroring the same choice in CreateTooltip.
        /// </summary>
        [DispId(38)]
        void set_ShowTipAtMousePosition([In()] int TooltipID, [In()] bool ShowAtMousePosition);
        
        [DispId(38)]
        bool get_ShowTipAtMousePosition([In()] int TooltipID);
        
        [DispId(39)]
        void set_TipXCoordinate([In()] int TooltipID, [In()] int XCoordinate);
        
        [DispId(39)]
        int get_TipXCoordinate([In()] int TooltipID);
        
        [DispId(40)]
        void set_TipYCoordinate([In()] int TooltipID, [In()] int YCoordinate);
        
        [DispId(40)]
        int get_TipYCoordinate([In()] int TooltipID);
        
        /// <summary>
        /// Reads one EMVViewState flag as a bool.
        /// </summary>
        [DispId(41)]
        bool get_ViewState([In()] EMVViewState state);
        
        /// <summary>
        /// The parameter named retval is the value being written, despite its name.
        /// </summary>
        [DispId(41)]
        void set_ViewState([In()] EMVViewState state, [In()] bool retval);
        
        [DispId(42)]
        bool get_ComponentState([In()] [MarshalAs(UnmanagedType.BStr)] string Name, [In()] EMVComponentState state);
        
        /// <summary>
        /// Keyed by component name and state; as with set_ViewState, the final retval parameter is
        /// the new value.
        /// </summary>
        [DispId(42)]
        void set_ComponentState([In()] [MarshalAs(UnmanagedType.BStr)] string Name, [In()] EMVComponentState state, [In()] bool retval);
        
        /// <summary>
        /// Returns how many components the named configuration holds.
        /// </summary>
        [DispId(43)]
        int get_ComponentCount([In()] [MarshalAs(UnmanagedType.BStr)] string Config);
        
        /// <summary>
        /// Using the same Config string, a caller can loop index over the count from
        /// get_ComponentCount to list component names.
        /// </summary>
        [DispId(44)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string get_ComponentName([In()] [MarshalAs(UnmanagedType.BStr)] string Config, [In()] int index);
        
        /// <summary>
        /// Maps a position index to a tooltip ID; the result, not the index, is what the tooltip
        /// accessors expect.
        /// </summary>
        [DispId(46)]
        int get_TooltipID([In()] int index);
        
        /// <summary>
        /// The last parameter is named scaleToFit but is typed EMVPrintType, so callers pass an
        /// enum value here rather than a bool.
        /// </summary>
        [DispId(49)]
        void Print2([In()] bool ShowDialog, [In()] [MarshalAs(UnmanagedType.BStr)] string FileName, [In()] bool shaded, [In()] bool draftQuality, [In()] bool color, [In()] EMVPrintType scaleToFit);

        /// <summary>
        /// Hidden from type-library browsers; the eleven page-setup arguments are positional, so
        /// callers must supply them in exactly this order.
        /// </summary>
        [DispId(50)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        void SetPageSetupOptions([In()] EMVPrintOrientation orientation, [In()] int paperSize, [In()] int paperLength, [In()] int paperWidth, [In()] int copies, [In()] int source, [In()] [MarshalAs(UnmanagedType.BStr)] string printer, [In()] int topMargin, [In()] int bottomMargin, [In()] int leftMargin, [In()] int rightMargin);
        
        /// <summary>
        /// Returns a double for the chosen EMVMassProperty.
        /// </summary>
        [DispId(51)]
        double get_MassProperty([In()] EMVMassProperty property);
        
        /// <summary>
        /// Takes only a command string and no document name.
        /// </summary>
        [DispId(53)]
        void CloseActiveDoc([In()] [MarshalAs(UnmanagedType.BStr)] string CommandString);

        /// <summary>
        /// Returns the new object as a plain object marshalled from IDispatch, so callers must
        /// either cast it or use late binding to call it.
        /// </summary>
        [DispId(9998)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object CoCreateInstance([In()] [MarshalAs(UnmanagedType.BStr)] string CLSIDString);
    }
    
    /// <summary>
    /// _IEModelViewControlEvents Interface
    /// </summary>
    [ComImport()]
    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    [Guid("6C0CF95E-51C8-4DD6-A60A-1CA7AB39B48B")]
    [TypeLibType(TypeLibTypeFlags.FDispatchable)]
    public interface _IEModelViewControlEvents {
        
        /// <summary>
        /// PreserveSig keeps these sink methods from being rewritten into HRESULT-returning form;
        /// the control calls them as dispatch events, and InterfaceIsIDispatch on this
        /// interface makes it dispinterface-only.
        /// </summary>
        [DispId(1)]
        [PreserveSig()]
        void OnComponentSelectionNotify([MarshalAs(UnmanagedType.BStr)] string ComponentName, int XCoordinate, int YCoordinate);
        
        /// <summary>
        /// Has the same name-and-coordinates signature as the selection event, so a sink can share
        /// handling logic between the two.
        /// </summary>
        [DispId(2)]
        [PreserveSig()]
        void OnComponentMouseOverNotify([MarshalAs(UnmanagedType.BStr)] string ComponentName, int XCoordinate, int YCoordinate);
        
        /// <summary>
        /// Success counterpart of OnFailedLoadingDocument; both report the file name.
        /// </summary>
        [DispId(3)]
        [PreserveSig()]
        void OnFinishedLoadingDocument([MarshalAs(UnmanagedType.BStr)] string FileName);
        
        /// <summary>
        /// Unlike the other completion events, this one carries no arguments, so a sink cannot tell
        /// from it which file was saved.
        /// </summary>
        [DispId(4)]
        [PreserveSig()]
        void OnFinishedSavingDocument();
        
        /// <summary>
        /// Delivers a numeric error code together with readable error text for the file that failed
        /// to load.
        /// </summary>
        [DispId(5)]
        [PreserveSig()]
        void OnFailedLoadingDocument([MarshalAs(UnmanagedType.BStr)] string FileName, int ErrorCode, [MarshalAs(UnmanagedType.BStr)] string ErrorString);
        
        /// <summary>
        /// Has the same shape as the load-failure event, with the file name, code and text in the
        /// same order.
        /// </summary>
        [DispId(6)]
        [PreserveSig()]
        void OnFailedSavingDocument([MarshalAs(UnmanagedType.BStr)] string FileName, int ErrorCode, [MarshalAs(UnmanagedType.BStr)] string ErrorString);
        
        /// <summary>
        /// Identifies the job by its print-job name rather than by a file name.
        /// </summary>
        [DispId(7)]
        [PreserveSig()]
        void OnFinishedPrintingDocument([MarshalAs(UnmanagedType.BStr)] string PrintJobName);
        
        /// <summary>
        /// Carries only the job name, with no error code or error text.
        /// </summary>
        [DispId(8)]
        [PreserveSig()]
        void OnFailedPrintingDocument([MarshalAs(UnmanagedType.BStr)] string PrintJobName);
    }
    
    /// <summary>
    /// _IEModelViewAppEvents Interface, the application's events; it declares none.
    /// </summary>
    [ComImport()]
    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    [Guid("3C6D2E1B-8A47-4F0E-9D52-7B1A0C4E6F93")]
    [TypeLibType(TypeLibTypeFlags.FDispatchable)]
    public interface _IEModelViewAppEvents {
    }
    
    /// <summary>
    /// _IEModelViewControlEvents_OnComponentMouseOverNotifyEventHandler Delegate
    /// </summary>
    [ComVisible(false)]
    public delegate void _IEModelViewControlEvents_OnComponentMouseOverNotifyEventHandler([MarshalAs(UnmanagedType.BStr)] string ComponentName, int XCoordinate, int YCoordinate);
    
    /// <summary>
    /// _IEModelViewControlEvents_OnComponentSelectionNotifyEventHandler Delegate
    /// </summary>
    [ComVisible(false)]
    public delegate void _IEModelViewControlEvents_OnComponentSelectionNotifyEventHandler([MarshalAs(UnmanagedType.BStr)] string ComponentName, int XCoordinate, int YCoordinate);
    
    /// <summary>
    /// _IEModelViewControlEvents_OnFailedLoadingDocumentEventHandler Delegate
    /// </summary>
    [ComVisible(false)]
    public delegate void _IEModelViewControlEvents_OnFailedLoadingDocumentEventHandler([MarshalAs(UnmanagedType.BStr)] string FileName, int ErrorCode, [MarshalAs(UnmanagedType.BStr)] string ErrorString);
    
    /// <summary>
    /// _IEModelViewControlEvents_OnFailedPrintingDocumentEventHandler Delegate
    /// </summary>
    [ComVisible(false)]
    public delegate void _IEModelViewControlEvents_OnFailedPrintingDocumentEventHandler([MarshalAs(UnmanagedType.BStr)] string PrintJobName);
    
    /// <summary>
    /// _IEModelViewControlEvents_OnFailedSavingDocumentEventHandler Delegate
    /// </summary>
    [ComVisible(false)]
    public delegate void _IEModelViewControlEvents_OnFailedSavingDocumentEventHandler([MarshalAs(UnmanagedType.BStr)] string FileName, int ErrorCode, [MarshalAs(UnmanagedType.BStr)] string ErrorString);
    
    /// <summary>
    /// _IEModelViewControlEvents_OnFinishedLoadingDocumentEventHandler Delegate
    /// </summary>
    [ComVisible(false)]
    public delegate void _IEModelViewControlEvents_OnFinishedLoadingDocumentEventHandler([MarshalAs(UnmanagedType.BStr)] string FileName);
    
    /// <summary>
    /// _IEModelViewControlEvents_OnFinishedPrintingDocumentEventHandler Delegate
    /// </summary>
    [ComVisible(false)]
    public delegate void _IEModelViewControlEvents_OnFinishedPrintingDocumentEventHandler([MarshalAs(UnmanagedType.BStr)] string PrintJobName);
    
    /// <summary>
    /// _IEModelViewControlEvents_OnFinishedSavingDocumentEventHandler Delegate
    /// </summary>
    [ComVisible(false)]
    public delegate void _IEModelViewControlEvents_OnFinishedSavingDocumentEventHandler();
}
