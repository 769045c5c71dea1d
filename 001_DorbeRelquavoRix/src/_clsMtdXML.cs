/*
 * Mirrors a COM dual interface whose members work on msXml4 DOM objects, passing documents,
 * elements and nodes as early-bound interface pointers rather than IDispatch. Text crosses as
 * BSTRs and untyped results as VARIANTs, and each member is a standalone call. The GUID, member
 * order and DispIds must match the COM type.
 */
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;
namespace DorbeRel.quavoRix
{
    [ComImport, Guid("A0B19577-092C-4C46-A0DE-9746B715FA48"), TypeLibType(TypeLibTypeFlags.FHidden | TypeLibTypeFlags.FDual | TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FDispatchable)]
    public interface _clsMtdXML
    {
        /// <summary>
        /// parDomDocument is an interface pointer to the caller's own document object, so changes
        /// the callee makes to it remain visible afterwards. The two trailing BSTRs are optional.
        /// </summary>
        [DispId(1610809344), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        bool mtdXmlDomDocumentLoad([In, MarshalAs(UnmanagedType.BStr)] string parXMLFileNaamOfXMLString, [In, MarshalAs(UnmanagedType.Interface)] msXml4.IXMLDOMDocument2 parDomDocument, [MarshalAs(UnmanagedType.BStr), In, Optional, DefaultParameterValue("")] string parXMLMsgType, [MarshalAs(UnmanagedType.BStr), In, Optional, DefaultParameterValue("")] string parXMLMsgVersion);
        /// <summary>
        /// The result is a VARIANT, so the caller gets a boxed object whose managed type follows
        /// the VARIANT's tag. parFieldType is optional and defaults to encXMLFieldTypeString when
        /// omitted.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(1610809345)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object mtdXmlHeaderElementGet([In, MarshalAs(UnmanagedType.Interface)] msXml4.IXMLDOMElement parXMLDOMElement, [In, MarshalAs(UnmanagedType.BStr)] string parElementNaam, [In, Optional, DefaultParameterValue(enmXMLFieldType.encXMLFieldTypeString)] enmXMLFieldType parFieldType);
        /// <summary>
        /// Unlike the header getter, parVeldType here is required. The node goes as an IXMLDOMNode
        /// pointer, so any node type fits, not just elements.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(1610809346)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object mtdXmlNodeValueGet([In, MarshalAs(UnmanagedType.Interface)] msXml4.IXMLDOMNode parXMLDOMNode, [In, MarshalAs(UnmanagedType.BStr)] string parElementNaam, [In] enmXMLFieldType parVeldType);
        [DispId(1610809347), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        bool mtdXmlDocumentCheck([In, MarshalAs(UnmanagedType.Interface)] msXml4.IXMLDOMDocument2 parDomDocument);
        /// <summary>
        /// The BSTR result is copied into a managed string, and the runtime frees the native BSTR
        /// after the copy.
        /// </summary>
        [DispId(1610809348), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string mtdXmlElementsGetByTagNameFirstItem([In, MarshalAs(UnmanagedType.Interface)] msXml4.IXMLDOMDocument2 parDomDocument, [In, MarshalAs(UnmanagedType.BStr)] string parTagName);
    }
}
