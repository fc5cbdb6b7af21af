/*
 * Declares two COM interfaces that .NET code uses to reach Excel objects: a check-box collection
 * with shape, text and collection members, and nothing else. Every member is marked InternalCall,
 * so none has a managed body and the runtime forwards each call to the COM object behind the
 * interface. Arguments and results cross as VARIANTs (object with MarshalAs Struct), BSTRs,
 * IDispatch or interface pointers. Because the interface is ComImport, the order of declarations
 * sets the slot each call uses. Members, including the hidden _Dummy placeholders, must not be
 * reordered, removed or have anything inserted between them.
 */
namespace Microsoft.Office.Interop.Excel {
    using System;
    using System.Collections;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;
    

    /// <summary>
    /// ComImport plus the Guid makes a cast to this interface query the COM object for that
    /// interface ID rather than check a managed type; the TypeLibType flags only carry the
    /// type-library attributes (hidden, dispatchable) over to metadata.
    /// </summary>
    [ComImport()]
    [TypeLibType(TypeLibTypeFlags.FHidden | TypeLibTypeFlags.FDispatchable)]
    [Guid("00020880-0001-0000-C000-000000000046")]
    public interface ICheckBoxes : IEnumerable {
        
        /// <summary>
        /// The interface pointer is wrapped in a runtime callable wrapper and typed as the Excel
        /// Application interface, so no cast is needed.
        /// </summary>
        [DispId(148)]
        Microsoft.Office.Interop.Excel.Application Application {
            [MethodImpl(MethodImplOptions.InternalCall)]
            [return: MarshalAs(UnmanagedType.Interface)]
            get;
        }
        
        [DispId(149)]
        Microsoft.Office.Interop.Excel.XlCreator Creator {
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
        }
        
        /// <summary>
        /// Parent is marshalled as a bare IDispatch, so its static type is object; callers must
        /// cast to a known interface or use late binding to do anything with it.
        /// </summary>
        [DispId(150)]
        object Parent {
            [MethodImpl(MethodImplOptions.InternalCall)]
            [return: MarshalAs(UnmanagedType.IDispatch)]
            get;
        }
        
        /// <summary>
        /// Placeholder that holds a vtable slot so later members keep their positions; PreserveSig
        /// means no HRESULT is turned into an exception, and the restricted and hidden flags keep
        /// it out of object browsers.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [TypeLibFunc(TypeLibFuncFlags.FRestricted | TypeLibFuncFlags.FHidden | TypeLibFuncFlags.FNonBrowsable)]
        void _Dummy3();
        
        /// <summary>
        /// Methods without PreserveSig turn a failing HRESULT into an exception; the object result
        /// is a VARIANT converted to a boxed managed value, which may be null when the host returns
        /// an empty VARIANT.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object BringToFront();
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object Copy();
        
        /// <summary>
        /// If either argument is omitted, the DefaultParameterValue supplies it, so CopyPicture()
        /// behaves as CopyPicture(xlPrinter, xlPicture).
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object CopyPicture([In, Optional, DefaultParameterValue(XlPictureAppearance.xlPrinter)] XlPictureAppearance Appearance, [In, Optional, DefaultParameterValue(XlCopyPictureFormat.xlPicture)] XlCopyPictureFormat Format);
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object Cut();
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object Delete();
        
        /// <summary>
        /// Unlike the other methods, Duplicate returns an IDispatch rather than a VARIANT, so the
        /// result is a COM object reference that the caller casts.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object Duplicate();
        
        /// <summary>
        /// In COM interop a bool on this interface is marshalled as a VARIANT_BOOL, so true and
        /// false map to the COM values without caller conversion.
        /// </summary>
        [DispId(600)]
        bool Enabled {
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
            [param: In]
            [MethodImpl(MethodImplOptions.InternalCall)]
            set;
        }
        
        [DispId(123)]
        double Height {
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
            [param: In]
            [MethodImpl(MethodImplOptions.InternalCall)]
            set;
        }
        
        /// <summary>
        /// Another slot placeholder, with the same rules as _Dummy3.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [TypeLibFunc(TypeLibFuncFlags.FRestricted | TypeLibFuncFlags.FHidden | TypeLibFuncFlags.FNonBrowsable)]
        void _Dummy12();
        
        [DispId(127)]
        double Left {
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
            [param: In]
            [MethodImpl(MethodImplOptions.InternalCall)]
            set;
        }
        
        [DispId(269)]
        bool Locked {
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
            [param: In]
            [MethodImpl(MethodImplOptions.InternalCall)]
            set;
        }
        
        /// <summary>
        /// Slot placeholder; keep it between Locked and OnAction.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [TypeLibFunc(TypeLibFuncFlags.FRestricted | TypeLibFuncFlags.FHidden | TypeLibFuncFlags.FNonBrowsable)]
        void _Dummy15();
        
        /// <summary>
        /// Hidden in the type library but still callable; a null managed string crosses as a null
        /// BSTR.
        /// </summary>
        [DispId(596)]
        string OnAction {
            [MethodImpl(MethodImplOptions.InternalCall)]
            [TypeLibFunc(TypeLibFuncFlags.FHidden)]
            [return: MarshalAs(UnmanagedType.BStr)]
            get;
            [param: In]
            [param: MarshalAs(UnmanagedType.BStr)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            [TypeLibFunc(TypeLibFuncFlags.FHidden)]
            set;
        }
        
        /// <summary>
        /// Read and written as a VARIANT, so any boxed value can be assigned and the host decides
        /// whether it is acceptable.
        /// </summary>
        [DispId(617)]
        object Placement {
            [MethodImpl(MethodImplOptions.InternalCall)]
            [return: MarshalAs(UnmanagedType.Struct)]
            get;
            [param: In]
            [param: MarshalAs(UnmanagedType.Struct)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            set;
        }
        
        [DispId(618)]
        bool PrintObject {
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
            [param: In]
            [MethodImpl(MethodImplOptions.InternalCall)]
            set;
        }
        
        /// <summary>
        /// Replace is optional with no default value; when a C# caller omits it, Type.Missing is
        /// passed, which marshals as a VARIANT marking the argument as absent.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object Select([In, Optional] [MarshalAs(UnmanagedType.Struct)] object Replace);
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object SendToBack();
        
        [DispId(126)]
        double Top {
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
            [param: In]
            [MethodImpl(MethodImplOptions.InternalCall)]
            set;
        }
        
        /// <summary>
        /// Slot placeholder; keep it between Top and Visible.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [TypeLibFunc(TypeLibFuncFlags.FRestricted | TypeLibFuncFlags.FHidden | TypeLibFuncFlags.FNonBrowsable)]
        void _Dummy22();
        
        [DispId(558)]
        bool Visible {
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
            [param: In]
            [MethodImpl(MethodImplOptions.InternalCall)]
            set;
        }
        
        [DispId(122)]
        double Width {
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
            [param: In]
            [MethodImpl(MethodImplOptions.InternalCall)]
            set;
        }
        
        /// <summary>
        /// Read-only; there is no setter, so it can only be changed through the host, for example
        /// by BringToFront or SendToBack.
        /// </summary>
        [DispId(622)]
        int ZOrder {
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
        }
        
        [DispId(1528)]
        Microsoft.Office.Interop.Excel.ShapeRange ShapeRange {
            [MethodImpl(MethodImplOptions.InternalCall)]
            [return: MarshalAs(UnmanagedType.Interface)]
            get;
        }
        
        [DispId(139)]
        string Caption {
            [MethodImpl(MethodImplOptions.InternalCall)]
            [return: MarshalAs(UnmanagedType.BStr)]
            get;
            [param: In]
            [param: MarshalAs(UnmanagedType.BStr)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            set;
        }
        
        /// <summary>
        /// IndexerName makes the getter get_Characters, while C# callers still use element access
        /// such as boxes[start, length]; both arguments are optional VARIANTs, so either may be
        /// omitted and sent as missing.
        /// </summary>
        [IndexerName("Characters")]
        [DispId(603)]
        Microsoft.Office.Interop.Excel.Characters this[[In, Optional] [MarshalAs(UnmanagedType.Struct)] object Start, [In, Optional] [MarshalAs(UnmanagedType.Struct)] object Length] {
            [MethodImpl(MethodImplOptions.InternalCall)]
            [return: MarshalAs(UnmanagedType.Interface)]
            get;
        }
        
        /// <summary>
        /// All four arguments are optional VARIANTs; any that are omitted go over as missing.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object CheckSpelling([In, Optional] [MarshalAs(UnmanagedType.Struct)] object CustomDictionary, [In, Optional] [MarshalAs(UnmanagedType.Struct)] object IgnoreUppercase, [In, Optional] [MarshalAs(UnmanagedType.Struct)] object AlwaysSuggest, [In, Optional] [MarshalAs(UnmanagedType.Struct)] object SpellLang);
        
        [DispId(616)]
        bool LockedText {
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
            [param: In]
            [MethodImpl(MethodImplOptions.InternalCall)]
            set;
        }
        
        [DispId(138)]
        string Text {
            [MethodImpl(MethodImplOptions.InternalCall)]
            [return: MarshalAs(UnmanagedType.BStr)]
            get;
            [param: In]
            [param: MarshalAs(UnmanagedType.BStr)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            set;
        }
        
        [DispId(846)]
        object Accelerator {
            [MethodImpl(MethodImplOptions.InternalCall)]
            [return: MarshalAs(UnmanagedType.Struct)]
            get;
            [param: In]
            [param: MarshalAs(UnmanagedType.Struct)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            set;
        }
        
        [DispId(128)]
        Microsoft.Office.Interop.Excel.Border Border {
            [MethodImpl(MethodImplOptions.InternalCall)]
            [return: MarshalAs(UnmanagedType.Interface)]
            get;
        }
        
        /// <summary>
        /// DispId 0 is the COM default member, so late-bound callers reach this value when the
        /// object is used without naming a member.
        /// </summary>
        [DispId(0)]
        int _Default {
            [MethodImpl(MethodImplOptions.InternalCall)]
            [TypeLibFunc(TypeLibFuncFlags.FNonBrowsable)]
            get;
            [param: In]
            [MethodImpl(MethodImplOptions.InternalCall)]
            [TypeLibFunc(TypeLibFuncFlags.FNonBrowsable)]
            set;
        }
        
        [DispId(1122)]
        bool Display3DShading {
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
            [param: In]
            [MethodImpl(MethodImplOptions.InternalCall)]
            set;
        }
        
        [DispId(129)]
        Microsoft.Office.Interop.Excel.Interior Interior {
            [MethodImpl(MethodImplOptions.InternalCall)]
            [return: MarshalAs(UnmanagedType.Interface)]
            get;
        }
        
        [DispId(1058)]
        string LinkedCell {
            [MethodImpl(MethodImplOptions.InternalCall)]
            [return: MarshalAs(UnmanagedType.BStr)]
            get;
            [param: In]
            [param: MarshalAs(UnmanagedType.BStr)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            set;
        }
        
        [DispId(1121)]
        object PhoneticAccelerator {
            [MethodImpl(MethodImplOptions.InternalCall)]
            [return: MarshalAs(UnmanagedType.Struct)]
            get;
            [param: In]
            [param: MarshalAs(UnmanagedType.Struct)]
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
        
        /// <summary>
        /// The four doubles are passed by value in the order Left, Top, Width, Height, and the new
        /// item comes back typed as CheckBox.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Interface)]
        Microsoft.Office.Interop.Excel.CheckBox Add([In] double Left, [In] double Top, [In] double Width, [In] double Height);
        
        /// <summary>
        /// Read-only count reported by the host at call time; it is not cached on the managed side.
        /// </summary>
        [DispId(118)]
        int Count {
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
        }
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Interface)]
        Microsoft.Office.Interop.Excel.GroupObject Group();
        
        /// <summary>
        /// Index crosses as a VARIANT, so any boxed value can be passed; the result arrives as an
        /// IDispatch typed object and must be cast.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object Item([In, MarshalAs(UnmanagedType.Struct)] object Index);
        
        /// <summary>
        ///Consente l'utilizzo dell'istruzione <see langword="for each"/> in Visual Basic.
        ///</summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [TypeLibFunc(TypeLibFuncFlags.FNonBrowsable)]
        [return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalType="System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler" +
            ", CustomMarshalers, Version=1.0.5000.0, Culture=neutral, PublicKeyToken=b03f5f7f" +
            "11d50a3a")]
        new IEnumerator GetEnumerator();
    }
}
