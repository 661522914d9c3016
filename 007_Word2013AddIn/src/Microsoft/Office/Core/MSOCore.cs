using System;
using System.Collections;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;
using DispIdAttribute = System.Runtime.InteropServices.DispIdAttribute;

#nullable disable

namespace Microsoft.Office.Core
{
    /// <summary>
    /// Local COM declaration of a single Office document property; the Guid must match the Office
    /// type library or the cast from Word's property objects fails.
    /// </summary>
    [ComImport]
    [System.Reflection.DefaultMember("Value")]
    [Guid("2df8d04e-5bfa-101b-bde5-00aa0044de52")]
    public interface DocumentProperty
    {
        /// <summary>
        /// The gap placeholder (Parent slot) and the Delete, Name and Value members keep the
        /// vtable order of the COM interface; reordering or adding members ahead of them calls
        /// the wrong slots.
        /// </summary>
        void _VtblGap1_1();
        [MethodImpl(MethodImplOptions.InternalCall)]
        void Delete();
        [DispId(3)]
        string Name { [return: MarshalAs(UnmanagedType.BStr)] [MethodImpl(MethodImplOptions.InternalCall)] [LCIDConversion(0)] get; [param: In] [param: MarshalAs(UnmanagedType.BStr)] [MethodImpl(MethodImplOptions.InternalCall)] [LCIDConversion(0)] set; }
        /// <summary>
        /// DispId 0 makes Value the default member, which late-bound callers use.
        /// </summary>
        [DispId(0)]
        object Value { [return: MarshalAs(UnmanagedType.Struct)] [MethodImpl(MethodImplOptions.InternalCall)] [LCIDConversion(0)] get; [param: In] [param: MarshalAs(UnmanagedType.Struct)] [MethodImpl(MethodImplOptions.InternalCall)] [LCIDConversion(0)] set; }

    }

    /// <summary>
    /// Collection of document properties, read by name or index through the default indexer.
    /// </summary>
    [ComImport]
    [Guid("2df8d04d-5bfa-101b-bde5-00aa0044de52")]
    public interface DocumentProperties : IEnumerable
    {
        /// <summary>
        /// The gap placeholders stand for the Parent and Count slots, so the indexer, Add and
        /// GetEnumerator keep the vtable order of the COM interface.
        /// </summary>
        void _VtblGap1_1();
        [DispId(0)]
        DocumentProperty this[[In] [MarshalAs(UnmanagedType.Struct)] object Index] { [return: MarshalAs(UnmanagedType.Interface)] [MethodImpl(MethodImplOptions.InternalCall)] [LCIDConversion(1)] get; }
        void _VtblGap2_1();

        /// <summary>
        /// LinkToContent is required; Type is one of the MsoDocProperties values below and Value
        /// must suit that type.
        /// </summary>
        [return: MarshalAs(UnmanagedType.Interface)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [LCIDConversion(5)]
        DocumentProperty Add([In] [MarshalAs(UnmanagedType.BStr)] string Name, [In] bool LinkToContent, [In] [Optional] [MarshalAs(UnmanagedType.Struct)] object Type, [In] [Optional] [MarshalAs(UnmanagedType.Struct)] object Value, [In] [Optional] [MarshalAs(UnmanagedType.Struct)] object LinkSource);
        /// <summary>
        /// The enumerator is marshalled from COM IEnumVARIANT, so foreach works over the
        /// properties.
        /// </summary>
        [return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalType = "System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=2.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
        [MethodImpl(MethodImplOptions.InternalCall)]
        new IEnumerator GetEnumerator();
    }

    /// <summary>
    /// Numbers match the Office enumeration; changing them would store properties with the wrong
    /// type.
    /// </summary>
    public enum MsoDocProperties : int
    {
        msoPropertyTypeNumber = 1,
        msoPropertyTypeBoolean = 2,
        msoPropertyTypeDate = 3,
        msoPropertyTypeString = 4,
        msoPropertyTypeFloat = 5,
    }
}
