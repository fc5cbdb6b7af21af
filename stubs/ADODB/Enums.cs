// Stand-in for the ADODB COM library: the enumerations the suite names, with ADO's numeric values
// (the code also passes the bare numbers, e.g. rs.Open(sql, Conn, 2, 3)).
namespace ADODB
{
    public enum CursorTypeEnum
    {
        adOpenKeyset = 1,
        adOpenDynamic = 2,
        adOpenStatic = 3
    }

    public enum LockTypeEnum
    {
        adLockReadOnly = 1,
        adLockOptimistic = 3
    }

    public enum ObjectStateEnum
    {
        adStateClosed = 0,
        adStateOpen = 1
    }

    public enum EditModeEnum
    {
        adEditNone = 0,
        adEditInProgress = 1,
        adEditAdd = 2
    }

    public enum ParameterDirectionEnum
    {
        adParamInput = 1
    }

    public enum DataTypeEnum
    {
        adInteger = 3,
        adDouble = 5,
        adBoolean = 11,
        adVarChar = 200,
        adVarWChar = 202
    }

    public enum CommandTypeEnum
    {
        adCmdText = 1
    }

    public enum CursorLocationEnum
    {
        adUseClient = 3
    }
}
