Imports MAPforMindManager
Imports System.Runtime.InteropServices
Imports System.Runtime.CompilerServices
Imports Mindjet.MindManager.Interop

Namespace Global.Mindjet.MindManager.Interop
''' <summary>
''' ComImport with TypeIdentifier makes this a local equivalent of the host's interface, matched to
''' the host type by this GUID. The GUID must stay identical to the host's IID in every interface in
''' this file. For a dual interface, declaration order sets the vtable slot each member is called
''' through. Reordering or inserting members sends calls to a different host method.
''' </summary>
<ComImport(), Guid("A15278D3-DAC6-4D2B-BF42-01835C4DF9A9"), TypeIdentifier()>
Public Interface IIcons
    Inherits IEnumerable

    ''' <summary>
    ''' DispId -4 is DISPID_NEWENUM. The custom marshaler wraps the host's IEnumVARIANT as an
    ''' IEnumerator, which lets For Each walk the collection. Shadows hides the inherited
    ''' IEnumerable.GetEnumerator so that this marshaled member is the one bound. The marshaler is
    ''' named by full assembly identity and must resolve exactly as written.
    ''' </summary>
    <DispId(-4)>
    Shadows Function GetEnumerator() As <MarshalAs(UnmanagedType.CustomMarshaler, MarshalType:="System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=4.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")> IEnumerator

    ''' <summary>
    ''' DispId 0 is DISPID_VALUE, the host's default member. Default lets callers index the
    ''' collection directly.
    ''' </summary>
    <DispId(0)>
    Default ReadOnly Property Item(<[In]()> ByVal index As Integer) As <MarshalAs(UnmanagedType.Interface)> Icon

    <DispId(20)>
    ReadOnly Property Count() As Integer

    <DispId(30)>
    ReadOnly Property HasStockIcon(<[In]()> ByVal [Type] As MmStockIcon) As Boolean

    ''' <summary>
    ''' The interop marshaler allocates a BSTR for the call and frees it on return. A Nothing
    ''' argument arrives as a null BSTR.
    ''' </summary>
    <DispId(31)>
    ReadOnly Property HasCustomIcon(<[In](), MarshalAs(UnmanagedType.BStr)> ByVal pSignature As String) As Boolean

    <DispId(33)>
    ReadOnly Property CustomIcon(<[In](), MarshalAs(UnmanagedType.BStr)> ByVal pSignature As String) As <MarshalAs(UnmanagedType.Interface)> Icon

    ''' <summary>
    ''' Adds an icon to the map.
    ''' </summary>
    ''' <param name="Type">An MmStockIcon constant specifying the stock icon to add.</param>
    <DispId(100)>
    Function AddStockIcon(<[In]()>
                          ByVal [Type] As MmStockIcon,
                          <[In]()> Optional ByVal toggleIfMapMarker As Boolean = True) As <MarshalAs(UnmanagedType.Interface)> Icon

    ''' <summary>
    ''' Removes the stock icon associated with constant member of the MmStockIcon enumeration. 
    ''' See MmStockIcon.mmIconNext for predefined icon names.
    ''' </summary>
    ''' <param name="Type">An MmStockIcon constant, which specifies the stock icon to remove.</param>
    <DispId(101)>
    Sub RemoveStockIcon(<[In]()>
                        ByVal [Type] As MmStockIcon)

    ''' <summary>
    ''' Removes all icons from the Icons collection belonging to an object. 
    ''' For example, this method removes stock icons attached to a topic. 
    ''' Removing the icon representing the topic type, e.g. the icon of a subtopic, 
    ''' will reduce the topic label rectangle and change the anchor point to the upper left corner.
    ''' </summary>
    <DispId(104)>
    Sub RemoveAll()

    ''' <summary>
    ''' Adds a custom icon to the Icons collection taken from existing map markers, 
    ''' i.e. taken from the Map Markers collection of another Icons collection.
    ''' </summary>
    ''' <param name="pSignature">A String specifying the signature of the custom icon.</param>
    <DispId(10100)>
    Function AddCustomIconFromMap(<[In](), MarshalAs(UnmanagedType.BStr)>
                                  ByVal pSignature As String,
                                  <[In]()> Optional ByVal toggleIfMapMarker As Boolean = True) As <MarshalAs(UnmanagedType.Interface)> Interop.Icon
End Interface

<ComImport(), Guid("67A57CF0-5AFB-469A-8B9C-49E28CFBB224"), TypeIdentifier()>
Public Interface IMapShortcutCollection
    Inherits IEnumerable

    ''' <summary>
    ''' Same enumerator marshaling as IIcons. Changing the DispId stops For Each from binding to the
    ''' host's enumerator.
    ''' </summary>
    <DispId(-4)>
    Shadows Function GetEnumerator() As <MarshalAs(UnmanagedType.CustomMarshaler, MarshalType:="System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=4.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")> IEnumerator

    <DispId(0)>
    Default ReadOnly Property Item(<[In]()> ByVal index As Integer) As <MarshalAs(UnmanagedType.Interface)> MapShortcut

    <DispId(20)>
    ReadOnly Property Count() As Integer

    <DispId(30)>
    Property Name() As <MarshalAs(UnmanagedType.BStr)> String

    <DispId(101)>
    Function Add(<[In](), MarshalAs(UnmanagedType.BStr)> ByVal pPath As String,
                 <[In](), MarshalAs(UnmanagedType.BStr)> Optional ByVal pName As String = "") As <MarshalAs(UnmanagedType.Interface)> MapShortcut
End Interface

<ComImport(), Guid("FBDBD4B4-A5D8-4648-BAD2-831B89DA951D"), TypeIdentifier()>
Public Interface INotes
    ''' <summary>
    ''' DispIds here must match the host's type library, because late-bound IDispatch calls resolve
    ''' members by these numbers, not by name.
    ''' </summary>
    <DispId(30)>
    Property Text() As <MarshalAs(UnmanagedType.BStr)> String

    <DispId(35)>
    Property Font() As <MarshalAs(UnmanagedType.Interface)> TextFont

    <DispId(37)>
    ReadOnly Property IsEmpty() As Boolean

    ''' <summary>
    ''' The AddTextLabel remarks on ITextLabels say labels added to notes are final only after this
    ''' call.
    ''' </summary>
    <DispId(100)>
    Sub Commit()

    <DispId(101)>
    Sub SetSelection(<[In]()> ByVal startPosition As Integer, <[In]()> ByVal endPosition As Integer)

    <DispId(103)>
    Sub Delete()

    <DispId(104)>
    Sub Insert(<[In](), MarshalAs(UnmanagedType.BStr)> ByVal pText As String)

    <DispId(108)>
    Sub InsertTextHyperlink(<[In](), MarshalAs(UnmanagedType.BStr)> ByVal pUrl As String,
                            <[In](), MarshalAs(UnmanagedType.BStr)> ByVal pText As String,
                            <[In](), MarshalAs(UnmanagedType.BStr)> Optional ByVal pTarget As String = "")

    ''' <summary>
    ''' The returned BSTR is copied into a managed String and then freed by the marshaler. Each call
    ''' yields a new string.
    ''' </summary>
    <DispId(110)>
    Function ExportToXhtml(<[In](), MarshalAs(UnmanagedType.BStr)> ByVal pTopicId As String,
                           <[In](), MarshalAs(UnmanagedType.BStr)> ByVal pImageFolderPath As String,
                           <[In](), MarshalAs(UnmanagedType.BStr)> ByVal pRelativeImageFolderPath As String) As <MarshalAs(UnmanagedType.BStr)> String

    ''' <summary>
    ''' A System.Boolean value indicating whether the Notes object is read-only.
    ''' </summary>
    <DispId(60003)>
    Property [ReadOnly]() As Boolean
End Interface

<ComImport(), Guid("020ECC70-EF66-48AC-8EB5-67E077C64671"), TypeIdentifier()>
Public Interface IReviewComments
    Inherits IEnumerable

    <DispId(-4)>
    Shadows Function GetEnumerator() As <MarshalAs(UnmanagedType.CustomMarshaler, MarshalType:="System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=4.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")> IEnumerator

    <DispId(0)>
    Default ReadOnly Property Item(<[In]()> ByVal index As Integer) As <MarshalAs(UnmanagedType.Interface)> ReviewComment

    <DispId(20)>
    ReadOnly Property Count() As Integer

    ''' <summary>
    ''' When the caller omits arguments, these attribute defaults are sent. 599264352000000000 ticks
    ''' is 693593 days, which is the OLE Automation date zero, so the host receives a DATE of 0.0.
    ''' </summary>
    <DispId(100)>
    Function Add(<[In](), MarshalAs(UnmanagedType.BStr)> ByVal pText As String,
                 <[In](), [Optional](), DefaultParameterValue(""), MarshalAs(UnmanagedType.BStr)>
                ByVal pAuthorName As String,
                 <[In](), [Optional](), DateTimeConstant(599264352000000000)>
                ByVal [Date] As Date) As <MarshalAs(UnmanagedType.Interface)> Interop.ReviewComment

    <DispId(101)>
    Sub RemoveAll()
End Interface

<ComImport(), Guid("2A7CA9D7-C9E4-4AF9-886D-9BF2A86606E7"), TypeIdentifier()>
Public Interface ISelection
    Inherits IEnumerable

    ''' <summary>
    ''' Same DISPID_NEWENUM pattern as IIcons. The enumerator yields untyped objects, while Item
    ''' returns IDocumentObject.
    ''' </summary>
    <DispId(-4)>
    Shadows Function GetEnumerator() As <MarshalAs(UnmanagedType.CustomMarshaler, MarshalType:="System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=4.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")> IEnumerator

    ''' <summary>
    ''' Enumerates the DocumentObjects that are objects contained by the Selection object.
    ''' </summary>
    ''' <param name="index"></param>
    <DispId(0)>
    Default ReadOnly Property Item(<[In]()> ByVal index As Integer) As <MarshalAs(UnmanagedType.Interface)> IDocumentObject

    <DispId(20)>
    ReadOnly Property Count() As Integer

    <DispId(30)>
    ReadOnly Property HasCentralTopic() As Boolean

    <DispId(32)>
    ReadOnly Property PrimaryTopic() As <MarshalAs(UnmanagedType.Interface)> Topic

    <DispId(38)>
    ReadOnly Property IsEmpty() As Boolean

    <DispId(39)>
    ReadOnly Property IsMultiple() As Boolean

    ''' <summary>
    ''' Item, PrimaryObject and PrimaryTopic come back as interface pointers; MarshalAs Interface
    ''' requests the specific interface rather than IDispatch.
    ''' </summary>
    <DispId(41)>
    ReadOnly Property PrimaryObject() As <MarshalAs(UnmanagedType.Interface)> IDocumentObject

    ''' <summary>
    ''' Adds specified objects to the Selection object.
    ''' </summary>
    ''' <param name="pObject"></param>
    <DispId(100)>
    Sub Add(<MarshalAs(UnmanagedType.Interface), [In]()> ByVal pObject As IDocumentObject)

    ''' <summary>
    ''' Removes specified objects from the Selection object.
    ''' </summary>
    ''' <param name="pObject"></param>
    <DispId(102)>
    Sub Remove(<MarshalAs(UnmanagedType.Interface), [In]()> ByVal pObject As IDocumentObject)

    ''' <summary>
    ''' Removes all objects from the Selection object's object collection.
    ''' </summary>
    <DispId(103)>
    Sub RemoveAll()

    ''' <summary>
    ''' Copies selection object(s) to clipboard.
    ''' </summary>
    <DispId(51102)>
    Sub Copy(<[In](), MarshalAs(UnmanagedType.Struct)> Optional ByVal pClipboard As Object = 0)
End Interface

<ComImport(), Guid("9AF3EBF4-4C25-498C-87F0-CCA79765AE14"), TypeIdentifier()>
Public Interface ITextLabels
    Inherits IEnumerable

    <DispId(-4)>
    Shadows Function GetEnumerator() As <MarshalAs(UnmanagedType.CustomMarshaler, MarshalType:="System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=4.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")> IEnumerator

    <DispId(0)>
    Default ReadOnly Property Item(<[In]()> ByVal index As Integer) As <MarshalAs(UnmanagedType.Interface)> TextLabel

    <DispId(20)>
    ReadOnly Property Count() As Integer

    ''' <summary>
    ''' Adds a new text label to the collection of text labels of the object. 
    ''' Remarks
    ''' The Commit method must be called on the Notes object to finalize the Notes'
    ''' TextLabels' object status. This method calls the MmTopic.MapMarkers.AddTextLabel method 
    ''' to add a map marker text label.
    ''' </summary>
    <DispId(60100)>
    Function AddTextLabel(<[In](), MarshalAs(UnmanagedType.BStr)>
                          ByVal pName As String,
                          <[In]()>
                          Optional ByVal toggleIfMapMarker As Boolean = True) As <MarshalAs(UnmanagedType.Interface)> TextLabel
End Interface
End Namespace
