using System.IO;

/// <summary>The helper's native global functions that its managed classes call.</summary>
internal static class Module1
{
    /// <summary>True when the named file (a zero-terminated system ANSI string) exists.</summary>
    internal static unsafe bool CheckFile(sbyte* fname)
    {
        return fname != null && File.Exists(new string(fname));
    }
}
