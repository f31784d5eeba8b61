// What the user dialog program (030) asks of this library and no file of it holds.
namespace FZ_CustomControl
{
    /// <summary>
    /// The kinds of a part's data link as the user dialog's data-link editor lists them, in the
    /// order of its data-type list: unit data by number or by ident, system data, scene variable,
    /// system variable, none.
    /// </summary>
    public enum eDataType
    {
        DataType_UnitData_No = 0,
        DataType_UnitData_Ident = 1,
        DataType_System = 2,
        DataType_Scene_Var = 3,
        DataType_System_Var = 4,
        DataType_None = 5,
    }
}
