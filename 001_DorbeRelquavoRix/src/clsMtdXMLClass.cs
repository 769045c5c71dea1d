/*
 * Declares a creatable COM class whose five members are all runtime-implemented, so each call is
 * forwarded to the registered COM object and no managed logic runs here. The members exchange DOM
 * interfaces from the msXml4 namespace, pass strings as BSTRs and return untyped values as
 * VARIANTs.
 */
namespace DorbeRel.quavoRix
{
    using DorbeRel.msXml4;
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    /// <summary>
    /// The Guid is the class identifier that new uses to create the COM object, so it must match
    /// the registration. FAppObject and FPreDeclId mark the class as an application object with a
    /// predeclared instance.
    /// </summary>
    [ComImport, TypeLibType(TypeLibTypeFlags.FAppObject | TypeLibTypeFlags.FCanCreate | TypeLibTypeFlags.FPreDeclId), ClassInterface(ClassInterfaceType.None), Guid("8CDE87A9-61E6-4132-A6B1-CA654DFCCA7D")]
    public class clsMtdXMLClass : _clsMtdXML, clsMtdXML
    {
        /// <summary>
        /// The two trailing empty-string defaults are compiled into every C# call site that omits
        /// them, so changing them means rebuilding those callers.
        /// </summary>
        [DispId(0x60030000), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern bool mtdXmlDomDocumentLoad([In, MarshalAs(UnmanagedType.BStr)] string parXMLFileNaamOfXMLString, [In, MarshalAs(UnmanagedType.Interface)] IXMLDOMDocument2 parDomDocument, [In, MarshalAs(UnmanagedType.BStr)] string parXMLMsgType = "", [In, MarshalAs(UnmanagedType.BStr)] string parXMLMsgVersion = "");
        /// <summary>
        /// The result is a VARIANT, so its runtime type is chosen by the COM side; the field type
        /// is encXMLFieldTypeString when the caller leaves it out.
        /// </summary>
        [DispId(0x60030001), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object mtdXmlHeaderElementGet([In, MarshalAs(UnmanagedType.Interface)] IXMLDOMElement parXMLDOMElement, [In, MarshalAs(UnmanagedType.BStr)] string parElementNaam, [In] enmXMLFieldType parFieldType = enmXMLFieldType.encXMLFieldTypeString);
        [DispId(0x60030002), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object mtdXmlNodeValueGet([In, MarshalAs(UnmanagedType.Interface)] IXMLDOMNode parXMLDOMNode, [In, MarshalAs(UnmanagedType.BStr)] string parElementNaam, [In] enmXMLFieldType parVeldType);
        [DispId(0x60030003), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern bool mtdXmlDocumentCheck([In, MarshalAs(UnmanagedType.Interface)] IXMLDOMDocument2 parDomDocument);
        [DispId(0x60030004), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string mtdXmlElementsGetByTagNameFirstItem([In, MarshalAs(UnmanagedType.Interface)] IXMLDOMDocument2 parDomDocument, [In, MarshalAs(UnmanagedType.BStr)] string parTagName);
    }
}
