' Declares a COM interface through which managed code reaches a component that keeps Word and
' Excel application and document references, integer window handles and frame position and size.
' Methods prefixed wrd_ and xls_ cover opening, showing, saving, closing and quitting each
' application, with form-field, printing, table and cursor operations on the Word side. Every
' member is bound by a dispatch ID and has no managed body, so all behaviour, including how the
' shared properties relate to the methods, lives in the COM object.
Imports PeldeRel
Imports System.Runtime.CompilerServices
Imports System.Runtime.InteropServices
Namespace Global.TalveTo
''' <summary>
''' ComImport with TypeIdentifier makes this an embedded interop type, matched to the COM interface
''' by this GUID, so the GUID must stay unchanged. The interface is dual by default, so declaration
''' order decides which vtable slot each call uses; reordering or inserting members would route
''' calls to the wrong slot.
''' </summary>
<ComImport(), Guid("884AF8DB-BA0E-4503-94A8-98AF3CF72538"), TypeIdentifier()> _
Public Interface _ClsGartevexOffice

    ''' <summary>
    ''' WriteOnly means only a setter crosses the interface, so the value is sent to COM as a BSTR
    ''' and cannot be read back from managed code.
    ''' </summary>
    <DispId(&H68030011)> _
    WriteOnly Property PercorsoSiClientPC As <MarshalAs(UnmanagedType.BStr)> String

    <DispId(&H68030010)> _
    WriteOnly Property DisattivaMsgBox As Boolean

    <DispId(&H6803000F)> _
    Property TipoOffice As Short

    ''' <summary>
    ''' MarshalAs IDispatch hands the automation object across as a plain Object, so members used on
    ''' it are resolved at run time rather than checked at compile time.
    ''' </summary>
    <DispId(&H6803000B)> _
    Property ObjWordApp() As <MarshalAs(UnmanagedType.IDispatch)> Object

    <DispId(&H6803000A)> _
    Property ObjWordDoc() As <MarshalAs(UnmanagedType.IDispatch)> Object

    ''' <summary>
    ''' Window handles here are declared as 32-bit Integer rather than IntPtr, so only values that
    ''' fit in 32 bits can be carried.
    ''' </summary>
    <DispId(&H68030009)> _
    Property MwrdHwnd As Integer

    <DispId(&H68030008)> _
    Property ObjExcelApp() As <MarshalAs(UnmanagedType.IDispatch)> Object

    <DispId(&H68030007)> _
    Property ObjExcelDoc() As <MarshalAs(UnmanagedType.IDispatch)> Object

    <DispId(&H68030006)> _
    Property mxlsHwnd As Integer

    ''' <summary>
    ''' The four mfra values and the two FRAME_MIN values are plain Integers with no unit conversion
    ''' on the managed side, so whatever scale the COM object uses passes through unchanged.
    ''' </summary>
    <DispId(&H68030005)> _
    Property mfraLeft As Integer

    <DispId(&H68030004)> _
    Property mfraTop As Integer

    <DispId(&H68030003)> _
    Property mfraWdist As Integer

    <DispId(&H68030002)> _
    Property mfraHdist As Integer

    ''' <summary>
    ''' Only a getter is declared, so the minimum can be read but never assigned from managed code.
    ''' </summary>
    <DispId(&H68030001)> _
    ReadOnly Property FRAME_MIN_WIDTH As Integer

    <DispId(&H68030000)> _
    ReadOnly Property FRAME_MIN_HEIGHT As Integer

    ''' <summary>
    ''' InternalCall marks the method as having no managed body, so the runtime forwards each call
    ''' to the COM object. The handle is a 32-bit Integer, matching the handle properties above.
    ''' </summary>
    <MethodImpl(MethodImplOptions.InternalCall), DispId(&H60030013)> _
    Function APISetForegroundWindow(<[In]()> hWnd As Integer) As Integer

    ''' <summary>
    ''' objApp is passed ByRef in both directions as IDispatch, so the callee may replace the
    ''' caller's variable with another object or Nothing.
    ''' </summary>
    <MethodImpl(MethodImplOptions.InternalCall), DispId(&H60030014)> _
    Function GetServerStatus(<[In](), Out(), MarshalAs(UnmanagedType.IDispatch)> ByRef objApp As Object) As ServerStatus

    ''' <summary>
    ''' Every parameter is ByRef In/Out, so a variable passed here may come back altered. The two
    ''' offsets are optional.
    ''' </summary>
    <MethodImpl(MethodImplOptions.InternalCall), DispId(&H60030015)> _
    Sub SetAppSize(<[In](), Out()> ByRef lngHwnd As Integer, <[In](), Out()> ByRef fraApp As Integer, <[In](), Out()> ByRef blnShowCaption As Boolean, <[In](), Out()> ByRef blnShowStatusBar As Boolean, <[In](), Out(), [Optional]()> ByRef pOffSetX As Integer, <[In](), Out(), [Optional]()> ByRef pOffSetY As Integer)

    ''' <summary>
    ''' Returns an Integer status. The trailing frameWord and NotVisible parameters are optional.
    ''' </summary>
    <MethodImpl(MethodImplOptions.InternalCall), DispId(&H60030018)> _
    Function wrd_ShowApplication(<[In](), Out()> ByRef FrmHeight As Short, <[In](), Out()> ByRef FrmWidth As Short, <[In](), Out()> ByRef InsertIntoFraWord As Boolean, <[In](), Out()> ByRef ShowCaption As Boolean, <[In](), Out()> ByRef ShowStatusBar As Boolean, <[In](), Out(), [Optional]()> ByRef frameWord As Integer, <[In](), Out(), [Optional]()> ByRef NotVisible As Boolean) As Integer

    <MethodImpl(MethodImplOptions.InternalCall), DispId(&H60030019)> _
    Function wrd_QuitApplication(<[In](), Out()> ByRef SalvareModifiche As GartevexTipoSalvataggio) As Boolean

    <MethodImpl(MethodImplOptions.InternalCall), DispId(&H6003001A)> _
    Function wrd_CloseDocument(<[In](), Out()> ByRef SalvareModifiche As GartevexTipoSalvataggio) As Boolean

    ''' <summary>
    ''' Both strings travel as BSTRs in and out, so the COM side may rewrite either argument.
    ''' </summary>
    <MethodImpl(MethodImplOptions.InternalCall), DispId(&H6003001C)> _
    Function wrd_HasFormFieldHiddenOO(<[In](), Out(), MarshalAs(UnmanagedType.BStr)> ByRef sNameVar As String, <[In](), Out(), MarshalAs(UnmanagedType.BStr)> ByRef sValue As String) As Boolean

    ''' <summary>
    ''' Only frameWord and PasswordDoc are optional. The first five arguments must always be
    ''' supplied, in this order.
    ''' </summary>
    <MethodImpl(MethodImplOptions.InternalCall), DispId(&H6003001D)> _
    Function wrd_OpenDocument(<[In](), Out(), MarshalAs(UnmanagedType.BStr)> ByRef MioPathTesto As String, <[In](), Out()> ByRef MioSolaLettura As Boolean, <[In](), Out()> ByRef InsertIntoFraWord As Boolean, <[In](), Out()> ByRef ShowCaption As Boolean, <[In](), Out()> ByRef ShowStatusBar As Boolean, <[In](), Out(), [Optional]()> ByRef frameWord As Integer, <[In](), Out(), [Optional](), MarshalAs(UnmanagedType.BStr)> ByRef PasswordDoc As String) As Integer

    ''' <summary>
    ''' Both parameters are optional, so the call may be made with no arguments at all.
    ''' </summary>
    <MethodImpl(MethodImplOptions.InternalCall), DispId(&H6003001E)> _
    Function wrd_SaveDocument(<[In](), Out(), [Optional](), MarshalAs(UnmanagedType.BStr)> ByRef AltroNomeFile As String, <[In](), Out(), [Optional]()> ByRef wrdSaveFormat As Short) As Boolean

    <MethodImpl(MethodImplOptions.InternalCall), DispId(&H6003001F)> _
    Function wrd_GetFormFieldsCount() As Short

    ''' <summary>
    ''' Form fields are addressed by a Short position here and in the hidden, select and value
    ''' calls, so positions above 32767 cannot be expressed.
    ''' </summary>
    <MethodImpl(MethodImplOptions.InternalCall), DispId(&H60030020)> _
    Function wrd_GetNameFormField(<[In](), Out()> ByRef iNumPos As Short) As <MarshalAs(UnmanagedType.BStr)> String

    <MethodImpl(MethodImplOptions.InternalCall), DispId(&H60030021)> _
    Function wrd_GetValueFormField(<[In](), Out()> ByRef iNumPos As Short) As <MarshalAs(UnmanagedType.BStr)> String

    <MethodImpl(MethodImplOptions.InternalCall), DispId(&H60030023)> _
    Function wrd_SetValueToFormFieldByName(<[In](), Out(), MarshalAs(UnmanagedType.BStr)> ByRef sNameField As String, <[In](), Out(), MarshalAs(UnmanagedType.BStr)> ByRef sValue As String) As Integer

    <MethodImpl(MethodImplOptions.InternalCall), DispId(&H60030024)> _
    Function wrd_IsDocReadOnly() As Boolean

    <MethodImpl(MethodImplOptions.InternalCall), DispId(&H60030025)> _
    Function wrd_SetDocSaved(<[In](), Out()> ByRef bSaved As Boolean) As Integer

    <MethodImpl(MethodImplOptions.InternalCall), DispId(&H60030026)> _
    Function wrd_IsDocSaved() As Boolean

    <MethodImpl(MethodImplOptions.InternalCall), DispId(&H60030027)> _
    Function wrd_IsDocProtected() As Boolean

    <MethodImpl(MethodImplOptions.InternalCall), DispId(&H60030028)> _
    Function wrd_SetWindowState(<[In](), Out()> ByRef myWindowState As GartevexWindowState) As Integer

    <MethodImpl(MethodImplOptions.InternalCall), DispId(&H60030029)> _
    Sub wrd_PreviewDocument()

    <MethodImpl(MethodImplOptions.InternalCall), DispId(&H6003002A)> _
    Function wrd_SetHiddenToFormField(<[In](), Out()> ByRef iNumPos As Short, <[In](), Out()> ByRef HiddenOrNot As Boolean) As Integer

    <MethodImpl(MethodImplOptions.InternalCall), DispId(&H6003002B)> _
    Function wrd_SelectFormField(<[In](), Out()> ByRef iNumPos As Short) As Integer

    ''' <summary>
    ''' This is the only wrd_ method that takes the document object explicitly, as an IDispatch
    ''' argument. Its result comes back as a BSTR string.
    ''' </summary>
    <MethodImpl(MethodImplOptions.InternalCall), DispId(&H6003002C)> _
    Function wrd_ExportToPDF(<[In](), Out(), MarshalAs(UnmanagedType.IDispatch)> ByRef wrdDoc As Object, <[In](), Out(), MarshalAs(UnmanagedType.BStr)> ByRef PathFilePDF As String, <[In](), Out(), [Optional]()> ByRef pPDF_A As Boolean) As <MarshalAs(UnmanagedType.BStr)> String

    <MethodImpl(MethodImplOptions.InternalCall), DispId(&H6003002D)> _
    Function wrd_WriteText(<[In](), Out(), MarshalAs(UnmanagedType.BStr)> ByRef sTesto As String) As Integer

    ''' <summary>
    ''' Copy count and page bounds are Short, capping each at 32767. The paper, depliant and
    ''' RangePagesToPrint arguments are optional.
    ''' </summary>
    <MethodImpl(MethodImplOptions.InternalCall), DispId(&H6003002E)> _
    Sub wrd_PrintOutDocument(<[In](), Out()> ByRef NumCopies As Short, <[In](), Out()> ByRef FromPage As Short, <[In](), Out()> ByRef ToPage As Short, <[In](), Out()> ByRef Background As Boolean, <[In](), Out(), [Optional]()> ByRef PaperFormat As Short, <[In](), Out(), [Optional]()> ByRef PaperOrientation As Short, <[In](), Out(), [Optional]()> ByRef PrintAsDepliant As Boolean, <[In](), Out(), [Optional](), MarshalAs(UnmanagedType.BStr)> ByRef RangePagesToPrint As String)

    <MethodImpl(MethodImplOptions.InternalCall), DispId(&H6003002F)> _
    Function wrd_MoveToPage(<[In](), Out()> ByRef iNumPage As Short) As Integer

    <MethodImpl(MethodImplOptions.InternalCall), DispId(&H60030030)> _
    Function wrd_GetPagesCount() As Short

    <MethodImpl(MethodImplOptions.InternalCall), DispId(&H60030031)> _
    Sub wrd_InsertFormField(<[In](), Out(), MarshalAs(UnmanagedType.BStr)> ByRef sname As String, <[In](), Out(), [Optional](), MarshalAs(UnmanagedType.BStr)> ByRef sInitVal As String, <[In](), Out(), [Optional]()> ByRef pHidden As Boolean)

    <MethodImpl(MethodImplOptions.InternalCall), DispId(&H60030032)> _
    Sub wrd_InsertFormFieldHiddenOO(<[In](), Out(), MarshalAs(UnmanagedType.BStr)> ByRef sValue As String, <[In](), Out(), MarshalAs(UnmanagedType.BStr)> ByRef CondizioneHiddenOO As String)

    <MethodImpl(MethodImplOptions.InternalCall), DispId(&H60030033)> _
    Function wrd_FindFreeNameForFormField(<[In](), Out(), MarshalAs(UnmanagedType.BStr)> ByRef sNomeCampo As String) As <MarshalAs(UnmanagedType.BStr)> String

    ''' <summary>
    ''' Row and column counts are Short. The table name is optional.
    ''' </summary>
    <MethodImpl(MethodImplOptions.InternalCall), DispId(&H60030034)> _
    Function wrd_InsertTable(<[In](), Out()> ByRef nRighe As Short, <[In](), Out()> ByRef nColonne As Short, <[In](), Out(), [Optional](), MarshalAs(UnmanagedType.BStr)> ByRef sTableName As String) As Integer

    <MethodImpl(MethodImplOptions.InternalCall), DispId(&H60030035)> _
    Function wrd_MoveCursorLeft() As Integer

    <MethodImpl(MethodImplOptions.InternalCall), DispId(&H60030036)> _
    Function wrd_MoveCursorRight() As Integer

    <MethodImpl(MethodImplOptions.InternalCall), DispId(&H60030037)> _
    Function wrd_MoveCursorDown() As Integer

    ''' <summary>
    ''' Shares its first six parameters with wrd_ShowApplication, then adds the optional
    ''' MessaggioDisplayAlerts before NotVisible. A positional caller porting a Word call must shift
    ''' NotVisible one place right.
    ''' </summary>
    <MethodImpl(MethodImplOptions.InternalCall), DispId(&H60030039)> _
    Function xls_ShowApplication(<[In](), Out()> ByRef FrmHeight As Short, <[In](), Out()> ByRef FrmWidth As Short, <[In](), Out()> ByRef InsertIntoFraExcel As Boolean, <[In](), Out()> ByRef ShowCaption As Boolean, <[In](), Out()> ByRef ShowStatusBar As Boolean, <[In](), Out(), [Optional]()> ByRef frameExcel As Integer, <[In](), Out(), [Optional]()> ByRef MessaggioDisplayAlerts As Boolean, <[In](), Out(), [Optional]()> ByRef NotVisible As Boolean) As Integer

    <MethodImpl(MethodImplOptions.InternalCall), DispId(&H6003003A)> _
    Function xls_QuitApplication(<[In](), Out()> ByRef SalvareModifiche As GartevexTipoSalvataggio) As Boolean

    <MethodImpl(MethodImplOptions.InternalCall), DispId(&H6003003B)> _
    Function xls_CloseDocument(<[In](), Out()> ByRef SalvareModifiche As GartevexTipoSalvataggio) As Boolean

    <MethodImpl(MethodImplOptions.InternalCall), DispId(&H6003003D)> _
    Function xls_OpenDocument(<[In](), Out(), MarshalAs(UnmanagedType.BStr)> ByRef MioPathTesto As String, <[In](), Out()> ByRef MioSolaLettura As Boolean, <[In](), Out()> ByRef InsertIntoFraExcel As Boolean, <[In](), Out()> ByRef ShowCaption As Boolean, <[In](), Out()> ByRef ShowStatusBar As Boolean, <[In](), Out(), [Optional]()> ByRef frameExcel As Integer, <[In](), Out(), [Optional]()> ByRef NotVisible As Boolean) As Integer

    <MethodImpl(MethodImplOptions.InternalCall), DispId(&H6003003E)> _
    Function xls_SaveDocument(<[In](), Out(), [Optional](), MarshalAs(UnmanagedType.BStr)> ByRef AltroNomeFile As String) As Boolean

    ''' <summary>
    ''' MarshalAs Struct returns a VARIANT, so the managed result is an Object whose runtime type
    ''' depends on what the COM side stores in it. Convert it before doing arithmetic or
    ''' comparisons.
    ''' </summary>
    <MethodImpl(MethodImplOptions.InternalCall), DispId(&H60030054)> _
    Function xls_GetSheetsCount() As <MarshalAs(UnmanagedType.Struct)> Object

    <MethodImpl(MethodImplOptions.InternalCall), DispId(&H60030061)> _
    Function xls_IsDocSaved() As Boolean

    <MethodImpl(MethodImplOptions.InternalCall), DispId(&H60030062)> _
    Function xls_IsDocReadOnly() As Boolean
End Interface
End Namespace
