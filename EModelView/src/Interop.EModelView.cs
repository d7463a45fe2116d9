/*
 * Routes event calls from the EModelView event interfaces to optional .NET delegates, and defines
 * the numeric enumerations the component's API uses for features, views, mass properties, printing
 * and animation. The control-events helper keeps one public delegate field per event method. Each
 * event method checks its field and, if it is set, calls it with the arguments unchanged;
 * otherwise the call does nothing. The internal constructor starts every field at null or zero, so
 * code in this assembly creates the helper first and then assigns delegates. The app-events helper
 * carries only a cookie.
 */
namespace EModelView
{
    using System.Diagnostics.CodeAnalysis;
    using System.Runtime.InteropServices;
    using System.Runtime.InteropServices.ComTypes;
    
    
    /// <summary>
    /// With ClassInterfaceType.None, COM sees no generated class interface, only the interfaces
    /// this class implements.
    /// </summary>
    [ClassInterface(ClassInterfaceType.None)]
    public sealed class _IEModelViewControlEvents_SinkHelper : _IEModelViewControlEvents
    {
        
        /// <summary>
        /// Starts at zero in the constructor and is never read or changed in this class.
        /// </summary>
        public int m_dwCookie;
        
        /// <summary>
        /// Each delegate field is public and may stay null; a null field makes its event a no-op.
        /// </summary>
        public _IEModelViewControlEvents_OnFailedPrintingDocumentEventHandler m_OnFailedPrintingDocumentDelegate;
        
        public _IEModelViewControlEvents_OnFinishedPrintingDocumentEventHandler m_OnFinishedPrintingDocumentDelegate;
        
        public _IEModelViewControlEvents_OnFailedSavingDocumentEventHandler m_OnFailedSavingDocumentDelegate;
        
        public _IEModelViewControlEvents_OnFailedLoadingDocumentEventHandler m_OnFailedLoadingDocumentDelegate;
        
        public _IEModelViewControlEvents_OnFinishedSavingDocumentEventHandler m_OnFinishedSavingDocumentDelegate;
        
        public _IEModelViewControlEvents_OnFinishedLoadingDocumentEventHandler m_OnFinishedLoadingDocumentDelegate;
        
        public _IEModelViewControlEvents_OnComponentMouseOverNotifyEventHandler m_OnComponentMouseOverNotifyDelegate;
        
        public _IEModelViewControlEvents_OnComponentSelectionNotifyEventHandler m_OnComponentSelectionNotifyDelegate;
        
        public void OnFailedPrintingDocument(string sPrinterName)
        {
            // Without this check, an event with no handler would throw NullReferenceException
            // inside the callback.
            if ((this.m_OnFailedPrintingDocumentDelegate != null))
            {
                this.m_OnFailedPrintingDocumentDelegate(sPrinterName);
            }
        }
        
        public void OnFinishedPrintingDocument(string sPrinterName)
        {
            if ((this.m_OnFinishedPrintingDocumentDelegate != null))
            {
                this.m_OnFinishedPrintingDocumentDelegate(sPrinterName);
            }
        }
        
        /// <summary>
        /// hResult is forwarded as a signed int, so failure codes with the high bit set read as
        /// negative numbers.
        /// </summary>
        public void OnFailedSavingDocument(string bsFilename, int hResult, string bsDescription)
        {
            if ((this.m_OnFailedSavingDocumentDelegate != null))
            {
                this.m_OnFailedSavingDocumentDelegate(bsFilename, hResult, bsDescription);
            }
        }
        
        public void OnFailedLoadingDocument(string sFilename, int hResult, string sDescription)
        {
            if ((this.m_OnFailedLoadingDocumentDelegate != null))
            {
                this.m_OnFailedLoadingDocumentDelegate(sFilename, hResult, sDescription);
            }
        }
        
        /// <summary>
        /// The only event with no arguments, so a handler cannot tell from the call which file was
        /// saved.
        /// </summary>
        public void OnFinishedSavingDocument()
        {
            if ((this.m_OnFinishedSavingDocumentDelegate != null))
            {
                this.m_OnFinishedSavingDocumentDelegate();
            }
        }
        
        public void OnFinishedLoadingDocument(string sFilename)
        {
            if ((this.m_OnFinishedLoadingDocumentDelegate != null))
            {
                this.m_OnFinishedLoadingDocumentDelegate(sFilename);
            }
        }
        
        /// <summary>
        /// Level and State are passed as raw ints and are not converted to EMVComponentState here.
        /// </summary>
        public void OnComponentMouseOverNotify(string ComponentName, int Level, int State)
        {
            if ((this.m_OnComponentMouseOverNotifyDelegate != null))
            {
                this.m_OnComponentMouseOverNotifyDelegate(ComponentName, Level, State);
            }
        }
        
        public void OnComponentSelectionNotify(string ComponentName, int Level, int State)
        {
            if ((this.m_OnComponentSelectionNotifyDelegate != null))
            {
                this.m_OnComponentSelectionNotifyDelegate(ComponentName, Level, State);
            }
        }
        
        /// <summary>
        /// Repeats the default field values explicitly; handlers can only be attached after
        /// construction because none are passed in.
        /// </summary>
        internal _IEModelViewControlEvents_SinkHelper()
        {
            this.m_dwCookie = 0;
            this.m_OnFailedPrintingDocumentDelegate = null;
            this.m_OnFinishedPrintingDocumentDelegate = null;
            this.m_OnFailedSavingDocumentDelegate = null;
            this.m_OnFailedLoadingDocumentDelegate = null;
            this.m_OnFinishedSavingDocumentDelegate = null;
            this.m_OnFinishedLoadingDocumentDelegate = null;
            this.m_OnComponentMouseOverNotifyDelegate = null;
            this.m_OnComponentSelectionNotifyDelegate = null;
        }
    }
    
    /// <summary>
    /// Forwards no events; it holds only the cookie, which starts at zero.
    /// </summary>
    [ClassInterface(ClassInterfaceType.None)]
    public sealed class _IEModelViewAppEvents_SinkHelper : _IEModelViewAppEvents
    {
        
        public int m_dwCookie;
        
        internal _IEModelViewAppEvents_SinkHelper()
        {
            this.m_dwCookie = 0;
        }
    }
    
    /// <summary>
    /// Values start at 1, so default(EMVComponentState), which is 0, has no named member.
    /// </summary>
    public enum EMVComponentState
    {
        
        eMVHidden = 1,
        
        eMVHighlight = 2,
    }
    
    /// <summary>
    /// Every value is a distinct power of two, so features can be combined with bitwise OR; for
    /// example eMVReadOnly | eMVSuppressRMBMenu is 64 + 1024 = 1088. The enum has no Flags
    /// attribute, so ToString prints such a combination as a number.
    /// </summary>
    public enum EMVEnableFeatures
    {
        
        eMVTriad = 1,
        
        eMVSuppressSavePrompt = 2,
        
        eMVSuppressMarkupFileOpen = 4,
        
        eMVDisableMenuSave = 8,
        
        eMVFullUI = 16,
        
        eMVSimplifiedUI = 32,
        
        eMVReadOnly = 64,
        
        eMVSeparateMarkup = 128,
        
        eMVHLR = 256,
        
        eMVSuppressMarkupOpenMenu = 512,
        
        eMVSuppressRMBMenu = 1024,
        
        eMVSmallToolbarButtons = 2048,
        
        eMVSupressMenuBar = 4096,
        
        eMVDisableSNLCheckout = 8192,
        
        eMVEnableSilentMode = 16384,
        
        eMVDisableMeasure = 32768,
        
        eMVDisableGradientBackground = 65536,
        
        eMVUseDocumentBackground = 131072,
    }
    
    /// <summary>
    /// Numbered from 0 to 3 with no gaps, so 0 is eMVMass.
    /// </summary>
    public enum EMVMassProperty
    {
        
        eMVMass = 0,
        
        eMVSurfaceArea = 1,
        
        eMVVolume = 2,
        
        eMVDensity = 3,
    }
    
    public enum EMVOperators
    {
        
        eMVOperatorSelect = 0,
        
        eMVOperatorRotate = 1,
        
        eMVOperatorZoom = 2,
        
        eMVOperatorZoomToArea = 3,
        
        eMVOperatorPan = 4,
    }
    
    /// <summary>
    /// 0 is not a named orientation, so an uninitialized field of this type holds an unnamed value.
    /// </summary>
    public enum EMVPrintOrientation
    {
        
        ePortrait = 1,
        
        eLandscape = 2,
    }
    
    /// <summary>
    /// The default value 0 is eWYSIWYG.
    /// </summary>
    public enum EMVPrintType
    {
        
        eWYSIWYG = 0,
        
        eScaleToFit = 1,
        
        eOneToOne = 2,
    }
    
    /// <summary>
    /// Runs without gaps from 0 (front) to 8 (home).
    /// </summary>
    public enum EMVViewOrientation
    {
        
        eMVOrientationFront = 0,
        
        eMVOrientationBack = 1,
        
        eMVOrientationTop = 2,
        
        eMVOrientationBottom = 3,
        
        eMVOrientationLeft = 4,
        
        eMVOrientationRight = 5,
        
        eMVOrientationIsoMetric = 6,
        
        eMVOrientationZoomToFit = 7,
        
        eMVOrientationHome = 8,
    }
    
    /// <summary>
    /// The only member is 1, so 0 is an unnamed value of this type.
    /// </summary>
    public enum EMVViewState
    {
        
        eMVPerspective = 1,
    }
    
    public enum EMVAnimateAction
    {
        
        /// <summary>
        /// 0 is the default, so a new field of this type reads as not animating.
        /// </summary>
        eMVNotAnimating = 0,

        eMVBack = 1,
        
        eMVStop = 2,
        
        eMVForward = 3,
        
        eMVContinuous = 4,
    }
}
