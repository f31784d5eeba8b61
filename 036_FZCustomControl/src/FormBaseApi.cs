/*
 * Wraps FZ_FormBase functions that take their strings by ref, so callers can pass plain values or
 * literals. Each wrapper hands its own parameters to the callee by reference. Anything the callee
 * writes back lands in those local copies and is dropped, so only the int result reaches the
 * caller.
 */
namespace FZ_CustomControl
{
    /// <summary>
    /// The string functions of FZ_FormBase that take their strings by reference (VB Declare), for
    /// callers that pass a value.
    /// </summary>
    internal static class FormBaseApi
    {
        public static int UserLogin(string userName, string password)
        {
            return FZ_FormBase.FZ_FormBase.UserLogin(ref userName, ref password);
        }

        public static int CheckAccessControl(string name)
        {
            return FZ_FormBase.FZ_FormBase.CheckAccessControl(ref name);
        }

        public static int SetUserAccount(string loginName, string loginPassword, string userName, int userGroupNo, string password)
        {
            // userGroupNo is passed by value, unlike the other four arguments, because the callee
            // takes it as a plain int.
            return FZ_FormBase.FZ_FormBase.SetUserAccount(ref loginName, ref loginPassword, ref userName, userGroupNo, ref password);
        }

        public static int IsExistDirectory(string directoryName)
        {
            return FZ_FormBase.FZ_FormBase.IsExistDirectory(ref directoryName);
        }

        public static int IsExistFile(string fileName)
        {
            return FZ_FormBase.FZ_FormBase.IsExistFile(ref fileName);
        }

        public static int GetImageCount(string fileName)
        {
            return FZ_FormBase.FZ_FormBase.GetImageCount(ref fileName);
        }
    }
}
