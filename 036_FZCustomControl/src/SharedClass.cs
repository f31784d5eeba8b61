using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.IO;
using System.Reflection;
using System.Text;
using System.Windows.Forms;

namespace FZ_CustomControl
{
    /// <summary>
    /// Helpers shared by the controls and dialogs of this library and by the programs that use it.
    /// </summary>
    public static class SharedClass
    {
        public enum FOLDERNAME
        {
            Root,
            RAMDisk,
            USBDisk
        }

        /// <summary>
        /// True when the event was not raised by a mouse button, or by one of the given buttons.
        /// </summary>
        public static bool verifyMouseButtons(EventArgs e, MouseButtons btn)
        {
            MouseEventArgs me = e as MouseEventArgs;
            if (me == null)
                return true;
            return (me.Button & btn) != 0;
        }

        /// <summary>
        /// True while the controls run inside the development screen (a form "FormFusion" is open).
        /// </summary>
        public static bool verifyFusionForm()
        {
            foreach (Form f in Application.OpenForms)
            {
                if (f.GetType().Name == "FormFusion")
                    return true;
            }
            return false;
        }

        /// <summary>
        /// True while a designer hosts the controls.
        /// </summary>
        public static bool DesignMode()
        {
            return LicenseManager.UsageMode == LicenseUsageMode.Designtime;
        }

        /// <summary>
        /// Tells the user that memory ran out, with the dialog built in advance (no memory is left
        /// to build one now).
        /// </summary>
        public static void ExceptionOutOfMemory(Exception ex)
        {
            ExceptionOutOfMemory(ex, false);
        }

        /// <summary>
        /// closing: the screen that ran out of memory closes (the second message says so).
        /// </summary>
        public static void ExceptionOutOfMemory(Exception ex, bool closing)
        {
            MessageDialog dlg = closing ? ControlBase.mesCommonErr1 : ControlBase.mesCommonErr0;
            if (dlg != null)
                MessageDialog.StockShow(dlg);
        }

        public static string GetFolderPath(FOLDERNAME name)
        {
            string rootpath = FileControl.AddYenMark(FZ_FormBase.FZ_FormBase.GetFzPath(FZ_FormBase.FZ_FormBase.FzPathKind.Root));
            switch (name)
            {
                case FOLDERNAME.Root: return rootpath;
                case FOLDERNAME.RAMDisk: return rootpath + "RAMDisk\\";
                case FOLDERNAME.USBDisk: return rootpath + "USBDisk\\";
            }
            return "";
        }

        /// <summary>
        /// Fills the list view with one row per item; the columns are the named properties.
        /// </summary>
        public static void SetDataSource(ListView list, object[] items, string[] properties)
        {
            list.BeginUpdate();
            list.Items.Clear();
            foreach (object item in items)
            {
                ListViewItem row = null;
                foreach (string name in properties)
                {
                    PropertyInfo pi = item.GetType().GetProperty(name);
                    object v = pi == null ? null : pi.GetValue(item, null);
                    string s = v == null ? "" : v.ToString();
                    if (row == null)
                        row = new ListViewItem(s);
                    else
                        row.SubItems.Add(s);
                }
                row = row ?? new ListViewItem("");
                row.Tag = item;
                list.Items.Add(row);
            }
            list.EndUpdate();
        }

        #region Registered images
        // The registered-image settings: "Index" is the current slot, "Root<i>" the folder of
        // slot i, "Sub<i>" its current sub folder, "Scene<s>.Index"/"Scene<s>.Sub<i>" the same for
        // placement s.
        const string SECTION = "RegisteredImage";

        public static string GetRegisteredImageSettingFile()
        {
            string common = Path.Combine(FZ_FormBase.FZ_FormBase.GetFzPath(FZ_FormBase.FZ_FormBase.FzPathKind.CommonData), "CommonData");
            return Path.Combine(common, "RegisteredImage.ini");
        }

        public static string GetRegisteredImagePathRoot(int index)
        {
            if (index < 0)
                index = ReadInt("Index", 0);
            string root = ReadValue("Root" + index);
            if (string.IsNullOrEmpty(root))
                root = Path.Combine(FZ_FormBase.FZ_FormBase.GetFzPath(FZ_FormBase.FZ_FormBase.FzPathKind.Root), "RegImg" + index);
            return root;
        }

        public static void SetRegisteredImagePathRoot(int index, string rootPath)
        {
            WriteValue("Root" + index, rootPath);
        }

        /// <summary>The folder the registered images of the current slot are saved in.</summary>
        public static string GetRegisteredImagePath()
        {
            return GetRegisteredImagePath(-1);
        }

        public static string GetRegisteredImagePath(int sceneNo)
        {
            int index = -1;
            string sub = "";
            GetRegisteredImagePath(sceneNo, ref index, ref sub);
            return Path.Combine(GetRegisteredImagePathRoot(index), sub);
        }

        public static void GetRegisteredImagePath(ref int index, ref string subDir)
        {
            GetRegisteredImagePath(-1, ref index, ref subDir);
        }

        /// <summary>
        /// Gives the slot (when index is negative, the current one) and its sub folder.
        /// </summary>
        public static void GetRegisteredImagePath(int sceneNo, ref int index, ref string subDir)
        {
            string prefix = sceneNo < 0 ? "" : "Scene" + sceneNo + ".";
            if (index < 0)
                index = ReadInt(prefix + "Index", ReadInt("Index", 0));
            subDir = ReadValue(prefix + "Sub" + index) ?? "";
        }

        public static void SetRegisteredImagePath(int index, string subDir)
        {
            SetRegisteredImagePath(-1, index, subDir);
        }

        public static void SetRegisteredImagePath(int sceneNo, int index, string subDir)
        {
            string prefix = sceneNo < 0 ? "" : "Scene" + sceneNo + ".";
            WriteValue(prefix + "Index", index.ToString());
            WriteValue(prefix + "Sub" + index, subDir);
        }

        static int ReadInt(string key, int def)
        {
            int v;
            return int.TryParse(ReadValue(key), out v) ? v : def;
        }

        static string ReadValue(string key)
        {
            foreach (KeyValuePair<string, string> kv in FileControl.GetSectionData(GetRegisteredImageSettingFile(), SECTION))
            {
                if (kv.Key == key)
                    return kv.Value;
            }
            return null;
        }

        static void WriteValue(string key, string value)
        {
            string file = GetRegisteredImageSettingFile();
            List<string> lines = new List<string>();
            if (File.Exists(file))
                lines.AddRange(File.ReadAllLines(file, Encoding.Unicode));
            int head = lines.IndexOf("[" + SECTION + "]");
            if (head < 0)
            {
                lines.Add("[" + SECTION + "]");
                head = lines.Count - 1;
            }
            int i = head + 1;
            while (i < lines.Count && !lines[i].StartsWith("["))
            {
                if (lines[i].StartsWith(key + "="))
                {
                    lines[i] = key + "=" + value;
                    break;
                }
                i++;
            }
            if (i >= lines.Count || lines[i].StartsWith("["))
                lines.Insert(i, key + "=" + value);
            Directory.CreateDirectory(Path.GetDirectoryName(file));
            File.WriteAllLines(file, lines.ToArray(), Encoding.Unicode);
        }
        #endregion
    }
}
