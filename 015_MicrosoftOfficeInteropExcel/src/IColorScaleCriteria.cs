/*
 * Declares the COM interfaces for a collection of color-scale criteria and for one criterion, both
 * dispatched through InternalCall members with no managed bodies. An item can be reached three
 * ways: the indexer, get_Item, or the enumerator, which the custom marshaler builds from the COM
 * enumeration.
 */
namespace Microsoft.Office.Interop.Excel {
    using System;
    using System.Collections;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;
    
    [ComImport()]
    [TypeLibType(TypeLibTypeFlags.FHidden | TypeLibTypeFlags.FDispatchable)]
    [Guid("00024494-0001-0000-C000-000000000046")]
    public interface IColorScaleCriteria : IEnumerable {
        
        [DispId(118)]
        int Count {
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
        }
        
        /// <summary>
        /// IndexerName makes the getter get__Default; with DispId 0 it is the default member, and
        /// the Index VARIANT is sent as given.
        /// </summary>
        [IndexerName("_Default")]
        [DispId(0)]
        Microsoft.Office.Interop.Excel.ColorScaleCriterion this[[In, MarshalAs(UnmanagedType.Struct)] object Index] {
            [MethodImpl(MethodImplOptions.InternalCall)]
            [TypeLibFunc(TypeLibFuncFlags.FNonBrowsable)]
            [return: MarshalAs(UnmanagedType.Interface)]
            get;
        }
        
        /// <summary>
        ///Consente l'utilizzo dell'istruzione <see langword="for each"/> in Visual Basic.
        ///</summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [TypeLibFunc(TypeLibFuncFlags.FNonBrowsable)]
        [return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalType="System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler" +
            ", CustomMarshalers, Version=1.0.5000.0, Culture=neutral, PublicKeyToken=b03f5f7f" +
            "11d50a3a")]
        new IEnumerator GetEnumerator();
        
        /// <summary>
        /// SpecialName get_Item is a separate method with its own vtable slot after GetEnumerator,
        /// so it must stay last.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Interface)]
        [SpecialName]
        Microsoft.Office.Interop.Excel.ColorScaleCriterion get_Item([In, MarshalAs(UnmanagedType.Struct)] object Index);
    }
    
    /// <summary>
    /// A single criterion; the interface is ComImport, so its members also keep their declared slot
    /// order.
    /// </summary>
    [ComImport()]
    [Guid("00024495-0001-0000-C000-000000000046")]
    [TypeLibType(TypeLibTypeFlags.FHidden | TypeLibTypeFlags.FDispatchable)]
    public interface IColorScaleCriterion {
        
        /// <summary>
        /// Read-only; the host supplies it and it cannot be set from managed code.
        /// </summary>
        [DispId(486)]
        int Index {
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
        }
        
        [DispId(108)]
        Microsoft.Office.Interop.Excel.XlConditionValueTypes Type {
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
            [param: In]
            [MethodImpl(MethodImplOptions.InternalCall)]
            set;
        }
        
        [DispId(6)]
        object Value {
            [MethodImpl(MethodImplOptions.InternalCall)]
            [return: MarshalAs(UnmanagedType.Struct)]
            get;
            [param: In]
            [param: MarshalAs(UnmanagedType.Struct)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            set;
        }
        
        [DispId(2717)]
        Microsoft.Office.Interop.Excel.FormatColor FormatColor {
            [MethodImpl(MethodImplOptions.InternalCall)]
            [return: MarshalAs(UnmanagedType.Interface)]
            get;
        }
    }
}
