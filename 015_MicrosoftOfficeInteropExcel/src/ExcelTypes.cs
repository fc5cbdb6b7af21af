namespace Microsoft.Office.Interop.Excel {
    using System.Runtime.InteropServices;

    // The other types of the Excel interop library that ICheckBoxes and IColorScaleCriteria name.
    // Their own members are not used by these two files, so none are declared.

    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    public interface Application {
    }

    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    public interface Border {
    }

    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    public interface Characters {
    }

    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    public interface CheckBox {
    }

    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    public interface FormatColor {
    }

    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    public interface GroupObject {
    }

    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    public interface Interior {
    }

    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    public interface ShapeRange {
    }

    /// <summary>
    /// The coclass interface of IColorScaleCriterion.
    /// </summary>
    public interface ColorScaleCriterion : IColorScaleCriterion {
    }

    public enum XlCreator {
    }

    public enum XlConditionValueTypes {
    }

    public enum XlCopyPictureFormat {
        xlPicture = -4147,
    }

    public enum XlPictureAppearance {
        xlPrinter = 2,
    }
}
