using System.Collections;
using System.ComponentModel;
using System.Configuration.Install;
using System.IO;

/// <summary>
/// RunInstallerAttribute indicates that the System.Configuration.Install.Installer
/// should be run at install-time
/// Order of installation: this Install(); OnAfterInstall(); Commit();
/// </summary>
[RunInstaller(true)]
public class InstallClass : Installer
{
    public override void Install(IDictionary stateSaver)
    {
        base.Install(stateSaver);

        string appDir = Context.Parameters["APPDIR"];
        string subPath = Context.Parameters["SUBPATH"];
        string version = Context.Parameters["VERSION"];
        // All three parameters are required; if any is missing, no folder is created and no error
        // is raised.
        if (string.IsNullOrEmpty(appDir) || string.IsNullOrEmpty(subPath) || string.IsNullOrEmpty(version))
        {
            return; // quietly abort
        }

        // Version comes before the subfolder, so APPDIR "C:\App", VERSION "v2" and SUBPATH "Data"
        // give "C:\App\v2\Data".
        string fullPath = Path.Combine(appDir, version, subPath);
        if (!Directory.Exists(fullPath))
        {
            Directory.CreateDirectory(fullPath);
        }

        // make the protocol folder hidden so it's not visible to the user
        FileAttributes attributes = File.GetAttributes(fullPath);
        // The existing attributes are OR-ed in so that only Hidden is added and the others are
        // kept.
        if ((attributes & FileAttributes.Hidden) == 0)
        {
            File.SetAttributes(fullPath, attributes | FileAttributes.Hidden);
        }
    }
    /// The Install method calls this event method after the install has completed, to 
    /// give you a chance to commit the install or back it out.  
    /// We're done, so we can clean up the .InstallState file at this time
    public override void Commit(IDictionary savedState)
    {
        string appDir = Context.Parameters["APPDIR"];
        if (string.IsNullOrEmpty(appDir))
        {
            return;
        }
        // ChangeExtension replaces any text after the last dot, so an assembly named "My.Setup"
        // yields "APPDIR\My.InstallState".
        string installClassName = typeof(InstallClass).Assembly.GetName().Name;
        // Need full path including the ".InstallState" extension
        string installStatePath = Path.ChangeExtension(Path.Combine(appDir, installClassName), ".InstallState");

        DeleteFile(installStatePath);
    }

    /// <returns>0 if successful else non-zero</returns>
    private int DeleteFile(string fileName)
    {
        int retValue = 0;
        try
        {
            if (File.Exists(fileName))
                File.Delete(fileName);
        }
        catch
        {
            // Errors are swallowed, so a locked or protected state file never makes Commit throw.
            retValue = -1;
        }
        return retValue;
    }
}
