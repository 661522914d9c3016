/*
 * Declares the COM document-properties collection interface locally, so GUID and TypeIdentifier
 * match it to the Office type of the same identity. Members that are not declared are covered by
 * placeholder methods, so the declared ones keep their vtable positions.
 */
using System;
using System.Runtime.InteropServices;
using System.Runtime.CompilerServices;
using System.Collections;

namespace Microsoft.Office.Core
{
    [Guid("2DF8D04D-5BFA-101B-BDE5-00AA0044DE52")]
    [ComImport]
    [TypeIdentifier]
    public interface DocumentProperties : IEnumerable
    {
        /// <summary>
        /// Reserves one vtable slot ahead of the indexer. Removing it would shift every later call
        /// onto the wrong slot.
        /// </summary>
        void _VtblGap1_1();

        [DispId(0)]
        DocumentProperty this[
            [MarshalAs(UnmanagedType.Struct), In] object Index
        ]
        {
            // LCIDConversion(1) makes the runtime pass the caller's locale as the unmanaged
            // argument at position 1.
            [LCIDConversion(1)]
            [return: MarshalAs(UnmanagedType.Interface)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
        }

        void _VtblGap2_1();

        [LCIDConversion(5)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Interface)]
        DocumentProperty Add(
            [MarshalAs(UnmanagedType.BStr), In] string Name,
            [In] bool LinkToContent,
            [MarshalAs(UnmanagedType.Struct), Optional, In] object Type,
            [MarshalAs(UnmanagedType.Struct), Optional, In] object Value,
            [MarshalAs(UnmanagedType.Struct), Optional, In] object LinkSource
        );

        /// <summary>
        /// Marshals the COM enumerator to IEnumerator so foreach works over the properties.
        /// </summary>
        [return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalType = "System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=2.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
        [MethodImpl(MethodImplOptions.InternalCall)]
        new IEnumerator GetEnumerator();
    }
}
