/*
 * Resolves explorer tree nodes and "<key>\rest" quick-access paths to local folders, and fills
 * list views with folder and file entries. Quick-access keys map either to the RAMDisk and USBDisk
 * folders or to entries of the QuickAccess section of CommonSetting.Ini, which is read as UTF-16.
 * Each list entry's icon index and tag are chosen so that IsDirectory and callers can later tell
 * plain folders, image folders, files and stored images apart. The copy routines pass one flags
 * value and one dialog result through recursive calls, so an "all" answer or a Cancel reaches
 * later steps.
 */
using System;
using System.Collections.Generic;
using System.Drawing;
using System.IO;
using System.Text;
using System.Windows.Forms;

namespace FZ_CustomControl
{
    /// <summary>
    /// File and folder work of the file and folder explorers: paths of tree nodes, quick access
    /// ("&lt;key&gt;") paths, file lists, copy/delete/rename.
    /// </summary>
    public static class FileControl
    {
        // List view image indexes: a folder, a file, an image file, and the image folders .bfz/.jfz.
        const int ICON_FOLDER = 0, ICON_FILE = 1, ICON_IMAGE = 2, ICON_BFZ = 12, ICON_JFZ = 15;
        /// <summary>
        /// Extensions, compared in lower case, that give a listed file the ICON_IMAGE icon instead
        /// of ICON_FILE.
        /// </summary>
        static readonly string[] imageTypes = { "ifz", "bmp", "jpg", "png", "tif", "byr" };

        /// <summary>
        /// Null or empty input is returned as is; "C:\a" becomes "C:\a\", and a path already ending
        /// in "\" or "/" is unchanged.
        /// </summary>
        public static string AddYenMark(string path)
        {
            if (string.IsNullOrEmpty(path) || path.EndsWith("\\") || path.EndsWith("/"))
                return path;
            return path + "\\";
        }

        /// <summary>
        /// The length test keeps the separator of a drive root, so "C:\" stays as it is while
        /// "C:\a\" becomes "C:\a".
        /// </summary>
        static string RemoveYenMark(string path)
        {
            if (path.Length > 3 && (path.EndsWith("\\") || path.EndsWith("/")))
                return path.Substring(0, path.Length - 1);
            return path;
        }

        /// <summary>The folder a node stands for (its tag is the folder, a "&lt;key&gt;" or a "*" store).</summary>
        public static string GetFullPath(TreeNode node, string root)
        {
            // A node without a tag falls back to the root folder, with its trailing separator
            // trimmed.
            if (node == null || node.Tag == null)
                return RemoveYenMark(root);
            return RemoveYenMark(GetAbsolutePathLocal(node.Tag.ToString()));
        }

        /// <summary>The folder of a node as "&lt;key&gt;\rest" when it lies under a quick access entry.</summary>
        public static string GetQuickAccessPath(TreeNode node, string root)
        {
            // Walks up from the node itself, so the nearest node whose tag starts with "<" decides
            // the key.
            for (TreeNode n = node; n != null; n = n.Parent)
            {
                string tag = n.Tag == null ? "" : n.Tag.ToString();
                if (tag.StartsWith("<"))
                {
                    string full = GetFullPath(node, root);
                    string top = GetFullPath(n, root);
                    // If the key node resolves to "D:\Share" and the node to "D:\Share\a\b", this
                    // gives "<key>\a\b"; Math.Min keeps Substring in range when the node's path is
                    // shorter, leaving just the tag.
                    return tag + full.Substring(Math.Min(top.Length, full.Length));
                }
            }
            // Without a quick-access ancestor the physical folder is returned.
            return GetFullPath(node, root);
        }

        /// <summary>"&lt;key&gt;\rest" to the local folder; other paths stay as they are.</summary>
        public static string ConvertQuickAccessPath(string path)
        {
            // Only strings that start with "<" and contain ">" are converted.
            if (string.IsNullOrEmpty(path) || !path.StartsWith("<") || path.IndexOf('>') < 0)
                return path;
            int end = path.IndexOf('>');
            string key = path.Substring(1, end - 1);
            // For "<USBDisk>\img\a.bmp", key is "USBDisk" and rest is "\img\a.bmp".
            string rest = path.Substring(end + 1);
            string local = null;
            if (key == "RAMDisk")
                local = SharedClass.GetFolderPath(SharedClass.FOLDERNAME.RAMDisk);
            else if (key == "USBDisk")
                local = SharedClass.GetFolderPath(SharedClass.FOLDERNAME.USBDisk);
            else
            {
                // Each QuickAccess value is comma separated; its first field is dropped and the
                // remaining fields, rejoined with commas, go through GetLanguageString. The loop
                // does not break, so with duplicate keys the last match wins.
                foreach (KeyValuePair<string, string> kv in GetSectionData("QuickAccess"))
                {
                    if (kv.Key != key) continue;
                    string[] names = kv.Value.Split(',');
                    local = FZ_FormBase.FZ_FormBase.GetLanguageString(string.Join(",", names, 1, names.Length - 1));
                }
            }
            // An unknown key leaves the path unchanged, "<" prefix included.
            if (local == null)
                return path;
            // The leading separators of rest are trimmed so exactly one separator joins the parts;
            // local "E:\" with rest "\img" gives "E:\img", and an empty rest leaves the drive root
            // "E:\" whole.
            return RemoveYenMark(AddYenMark(local) + rest.TrimStart('\\'));
        }

        public static string GetAbsolutePathLocal(string path)
        {
            return ConvertQuickAccessPath(path);
        }

        /// <summary>
        /// Compares the Text of direct children only, case-sensitively.
        /// </summary>
        public static bool isExistNode(TreeNodeCollection nodes, string text)
        {
            foreach (TreeNode n in nodes)
            {
                if (n.Text == text)
                    return true;
            }
            return false;
        }

        /// <summary>The keys and values of a section of the common settings (CommonSetting.Ini).</summary>
        public static List<KeyValuePair<string, string>> GetSectionData(string section)
        {
            string common = Path.Combine(FZ_FormBase.FZ_FormBase.GetFzPath(FZ_FormBase.FZ_FormBase.FzPathKind.CommonData), "CommonData");
            return GetSectionData(Path.Combine(common, "CommonSetting.Ini"), section);
        }

        public static List<KeyValuePair<string, string>> GetSectionData(string file, string section)
        {
            List<KeyValuePair<string, string>> list = new List<KeyValuePair<string, string>>();
            if (!File.Exists(file))
                return list;
            bool inSection = false;
            // A "[" line switches the section on or off, so any header ends the previous section;
            // the section name matches without regard to case. A line is split at its first "=",
            // so a value may itself contain "=", and a line with no key before "=" is skipped.
            // Duplicate keys are all kept, in file order.
            foreach (string line in File.ReadAllLines(file, Encoding.Unicode))
            {
                string s = line.Trim();
                if (s.StartsWith("["))
                    inSection = string.Equals(s, "[" + section + "]", StringComparison.OrdinalIgnoreCase);
                else if (inSection && s.IndexOf('=') > 0)
                    list.Add(new KeyValuePair<string, string>(s.Substring(0, s.IndexOf('=')), s.Substring(s.IndexOf('=') + 1)));
            }
            return list;
        }

        /// <summary>
        /// Lists the folders and the files that match the filter ("*.bmp;*.ifz") of a folder.
        /// Folders carry the tag "FOLDER"; .bfz/.jfz folders are listed as image files.
        /// </summary>
        public static void GetFileList(ListView list, string path, string filter, bool preview)
        {
            // Every exception is swallowed below, so EndUpdate is always reached; a missing or
            // unreadable folder leaves the list empty or partly filled.
            list.BeginUpdate();
            list.Items.Clear();
            try
            {
                string dir = AddYenMark(path);
                // "*.bmp;*.ifz" splits into two patterns, spaces also separate, and an empty
                // filter becomes "*.*".
                string[] patterns = (string.IsNullOrEmpty(filter) ? "*.*" : filter).Split(new char[] { ';', ' ' }, StringSplitOptions.RemoveEmptyEntries);
                // Folders come before files. Plain folders are listed whatever the filter and
                // carry the tag "FOLDER", while .bfz/.jfz folders are listed only when they match
                // the filter and carry their full path.
                foreach (string d in Directory.GetDirectories(dir))
                {
                    string type = GetFileType(d).ToLower();
                    if (type == "bfz" || type == "jfz")
                    {
                        if (Matches(Path.GetFileName(d), patterns))
                            AddItem(list, new DirectoryInfo(d), type == "bfz" ? ICON_BFZ : ICON_JFZ, d);
                    }
                    else
                        AddItem(list, new DirectoryInfo(d), ICON_FOLDER, "FOLDER");
                }
                foreach (string f in Directory.GetFiles(dir))
                {
                    if (!Matches(Path.GetFileName(f), patterns)) continue;
                    // The file's full path is its tag, and its icon comes from the imageTypes
                    // list.
                    int icon = Array.IndexOf(imageTypes, GetFileType(f).ToLower()) >= 0 ? ICON_IMAGE : ICON_FILE;
                    AddItem(list, new FileInfo(f), icon, f);
                }
            }
            catch (Exception)
            {
            }
            list.EndUpdate();
        }

        /// <summary>
        /// A pattern "*.bmp" is reduced to "bmp" and compared with the extension without regard to
        /// case; "*.*" reduces to "*", which matches every name.
        /// </summary>
        static bool Matches(string name, string[] patterns)
        {
            foreach (string p in patterns)
            {
                string ext = p.StartsWith("*.") ? p.Substring(2) : p;
                if (ext == "*" || ext == "*.*" || string.Equals(GetFileType(name), ext, StringComparison.OrdinalIgnoreCase))
                    return true;
            }
            return false;
        }

        static void AddItem(ListView list, FileSystemInfo info, int icon, object tag)
        {
            ListViewItem li = new ListViewItem(info.Name, icon);
            FileInfo fi = info as FileInfo;
            // Size in kilobytes, rounded up: 0 bytes gives 0, 1 or 1024 bytes give 1, 1025 bytes
            // give 2; folders show no size.
            li.SubItems.Add(fi == null ? "" : ((fi.Length + 1023) / 1024).ToString());
            // Plain folders get an empty type; a .bfz folder shows "BFZ", like a file's upper-case
            // extension.
            li.SubItems.Add(icon == ICON_FOLDER ? "" : GetFileType(info.Name).ToUpper());
            li.SubItems.Add(info.LastWriteTime.ToString("yyyy/MM/dd HH:mm"));
            li.Tag = tag;
            list.Items.Add(li);
        }

        /// <summary>
        /// Lists a store of images that is not a folder: "*LoggingImage" (the logged images by number,
        /// tag "LOG_n"), "*StandardImage" and "*RegisteredImage" (files, tags "STD_path"/"REG_path").
        /// </summary>
        public static void GetFileListEx(ListView list, string store)
        {
            list.BeginUpdate();
            list.Items.Clear();
            try
            {
                // Logged images are listed as 0 to count-1; the three empty sub-items keep the
                // column count equal to that of file entries.
                if (store == "*LoggingImage")
                {
                    int count = FZ_FormBase.FZ_FormBase.GetImageLogInfo(FZ_FormBase.FZ_FormBase.ImageLogInfoKind.ImageLogCount);
                    for (int i = 0; i < count; i++)
                    {
                        ListViewItem li = new ListViewItem(i.ToString(), ICON_IMAGE);
                        li.SubItems.Add(""); li.SubItems.Add(""); li.SubItems.Add("");
                        li.Tag = "LOG_" + i;
                        list.Items.Add(li);
                    }
                }
                else if (store == "*StandardImage" || store == "*RegisteredImage")
                {
                    // Every file of the store folder is listed with the image icon, without any
                    // filter; a missing folder gives an empty list, as does any other store name.
                    string dir = store == "*RegisteredImage" ? SharedClass.GetRegisteredImagePath()
                        : Path.Combine(FZ_FormBase.FZ_FormBase.GetFzPath(FZ_FormBase.FZ_FormBase.FzPathKind.Root), "StandardImage");
                    // The prefix plus the full path lets callers tell which store an entry came
                    // from.
                    string prefix = store == "*RegisteredImage" ? "REG_" : "STD_";
                    if (Directory.Exists(dir))
                    {
                        foreach (string f in Directory.GetFiles(dir))
                            AddItem(list, new FileInfo(f), ICON_IMAGE, prefix + f);
                    }
                }
            }
            catch (Exception)
            {
            }
            list.EndUpdate();
        }

        /// <summary>The extension without the dot.</summary>
        public static string GetFileType(string path)
        {
            // "a.bmp" gives "bmp", a name without an extension gives "", and a folder path such as
            // "x.bfz" gives "bfz".
            return Path.GetExtension(path).TrimStart('.');
        }

        public static int GetImageCount(string file)
        {
            return FormBaseApi.GetImageCount(file);
        }

        public static Image ThumbNailImage(string file, int imageNo, int width, int height)
        {
            return FZ_FormBase.FZ_FormBase.GetBitmapImage(file, imageNo, width, height);
        }

        /// <summary>A plain folder; with imageFolders also a .bfz/.jfz image folder.</summary>
        public static bool IsDirectory(ListViewItem item)
        {
            return IsDirectory(item, false);
        }

        public static bool IsDirectory(ListViewItem item, bool imageFolders)
        {
            // A plain folder is recognised by its icon or by its "FOLDER" tag.
            if (item.ImageIndex == ICON_FOLDER || "FOLDER".Equals(item.Tag))
                return true;
            return imageFolders && (item.ImageIndex == ICON_BFZ || item.ImageIndex == ICON_JFZ);
        }

        public static bool IsExistDirectory(string path)
        {
            return Directory.Exists(path);
        }

        public static bool IsExistFile(string path)
        {
            return File.Exists(path);
        }

        /// <summary>Splits an entry of the native file list, "name\size\date".</summary>
        public static void SplitFileInfo(string info, ref string name, ref int size, ref string date)
        {
            // "a.bmp\123\date" gives name "a.bmp", size 123 and date "date". A missing field
            // leaves the ref value unchanged, while a size field that is not an integer sets size
            // to 0 through TryParse.
            string[] items = info.Split('\\');
            name = items[0];
            if (items.Length > 1)
                int.TryParse(items[1], out size);
            if (items.Length > 2)
                date = items[2];
        }

        public static bool CopyDirectory(string src, string dst, bool ask)
        {
            // With NO_DISP, Confirm shows the dialog without an "all" choice, so no answer is
            // remembered.
            int flags = OverWriteFlag.NO_DISP;
            DialogResult result = DialogResult.None;
            return CopyDirectory(src, dst, ask, ref flags, ref result);
        }

        public static bool CopyFile(string src, string dst)
        {
            int flags = OverWriteFlag.NO_DISP;
            DialogResult result = DialogResult.None;
            return CopyFile(src, dst, false, ref flags, ref result);
        }

        /// <summary>
        /// Copies the folder src into the folder dst (dst ends with a separator) or to the path dst.
        /// With ask, an existing target is overwritten only after the user agrees; flags keeps the
        /// "all" answers (OverWriteFlag), result the last answer (Cancel stops).
        /// </summary>
        public static bool CopyDirectory(string src, string dst, bool ask, ref int flags, ref DialogResult result)
        {
            try
            {
                src = RemoveYenMark(src);
                // When dst ends with a separator, src is copied into it under its own name: src
                // "C:\a\b" and dst "D:\x\" give "D:\x\b".
                string target = dst.EndsWith("\\") || dst.EndsWith("/") ? AddYenMark(dst) + Path2Name(src) : dst;
                // A declined existing target counts as success unless the answer was Cancel, so
                // "No" skips it while Cancel returns false to stop the caller.
                if (Directory.Exists(target) && ask && !Confirm(target, OverWriteFlag.FOLDER, ref flags, ref result))
                    return result != DialogResult.Cancel;
                // Has no effect on an existing folder, so the copy merges into it.
                Directory.CreateDirectory(target);
                foreach (string d in Directory.GetDirectories(src))
                {
                    // Subfolders are copied without asking, using a copy of the flags with FOLDER
                    // set; changes to it do not reach the caller's flags.
                    int inner = flags | OverWriteFlag.FOLDER;
                    if (!CopyDirectory(d, AddYenMark(target), false, ref inner, ref result))
                        return false;
                }
                foreach (string f in Directory.GetFiles(src))
                    File.Copy(f, Path.Combine(target, Path.GetFileName(f)), true);
                return true;
            }
            catch (Exception)
            {
                // Any failure returns false and leaves whatever was already copied.
                return false;
            }
        }

        public static bool CopyFile(string src, string dst, bool ask, ref int flags, ref DialogResult result)
        {
            try
            {
                // The same skip and Cancel rule as for folders, with the FILE kind.
                if (File.Exists(dst) && ask && !Confirm(dst, OverWriteFlag.FILE, ref flags, ref result))
                    return result != DialogResult.Cancel;
                File.Copy(src, dst, true);
                return true;
            }
            catch (Exception)
            {
                return false;
            }
        }

        static bool Confirm(string target, int kind, ref int flags, ref DialogResult result)
        {
            // When this kind was already accepted for all, no dialog appears and result keeps its
            // earlier value.
            if ((flags & kind) != 0)
                return true;
            string msg = string.Format(ControlBase.GetControlText("FILEEX_OVERWRITE"), Path2Name(target));
            bool all = false;
            if ((flags & OverWriteFlag.NO_DISP) != 0)
                result = MessageDialog.Show(msg, ControlBase.GetControlText("FILE_EDIT"), MessageBoxButtons.YesNoCancel);
            else
                result = MessageDialog.Show(msg, ControlBase.GetControlText("FILE_EDIT"), MessageBoxButtons.YesNoCancel, ref all);
            // Only "Yes" together with the "all" choice is remembered; "No" with "all" is asked
            // again next time.
            if (all && result == DialogResult.Yes)
                flags |= kind;
            return result == DialogResult.Yes;
        }

        public static void DeleteDirectory(string path)
        {
            // Deletes recursively; a trailing separator is trimmed first.
            Directory.Delete(RemoveYenMark(path), true);
        }

        public static void DeleteFile(string path)
        {
            File.Delete(path);
        }

        /// <summary>Makes a new folder "New Folder" ("New Folder (2)", ...) in dir; name gets its name.</summary>
        public static void CreateNewDirectory(string dir, ref string name)
        {
            string baseName = "New Folder";
            name = baseName;
            // Tries "New Folder", then "New Folder (2)", "New Folder (3)" and so on; an existing
            // file of that name also counts as taken.
            for (int i = 2; Directory.Exists(AddYenMark(dir) + name) || File.Exists(AddYenMark(dir) + name); i++)
                name = baseName + " (" + i + ")";
            Directory.CreateDirectory(AddYenMark(dir) + name);
        }

        public static void CreateNewDirectory(string dir)
        {
            string name = "";
            CreateNewDirectory(dir, ref name);
        }

        public static bool ChangeDirectoryName(string path, string newName)
        {
            try
            {
                path = RemoveYenMark(path);
                // Renames within the same parent folder: "C:\a\b" with "c" becomes "C:\a\c"; any
                // error gives false.
                Directory.Move(path, AddYenMark(Path2Path(path)) + newName);
                return true;
            }
            catch (Exception)
            {
                return false;
            }
        }

        public static bool ChangeFileName(string dir, string oldName, string newName)
        {
            try
            {
                File.Move(AddYenMark(dir) + oldName, AddYenMark(dir) + newName);
                return true;
            }
            catch (Exception)
            {
                return false;
            }
        }

        /// <summary>The last name of a path ("C:\a\b" gives "b").</summary>
        public static string Path2Name(string path)
        {
            path = RemoveYenMark(path);
            // The last "\" or "/" counts: "C:\a\b\" gives "b", "b" gives "b", and "C:\" comes back
            // whole because its separator is the last character.
            int i = Math.Max(path.LastIndexOf('\\'), path.LastIndexOf('/'));
            return i < 0 || i == path.Length - 1 ? path : path.Substring(i + 1);
        }

        /// <summary>The folder part of a path ("C:\a\b" gives "C:\a").</summary>
        public static string Path2Path(string path)
        {
            path = RemoveYenMark(path);
            int i = Math.Max(path.LastIndexOf('\\'), path.LastIndexOf('/'));
            // "C:\a" gives "C:", "C:\" also gives "C:", and a name without a separator gives "".
            return i < 0 ? "" : path.Substring(0, i);
        }

        public static bool isSpaceOnly(string text)
        {
            // True for an empty string and for whitespace only.
            return text.Trim().Length == 0;
        }

        /// <summary>
        /// Lets the window stay responsive during a long listing: every half second the pending
        /// messages run, and the listing ends when the explorer has been closed meanwhile.
        /// </summary>
        public static void CheckContinue(ref bool continueFlag, ref long pretime)
        {
            // Does nothing until half a second (TicksPerSecond / 2, 5,000,000 ticks) has passed
            // since pretime, so messages are pumped at most twice a second.
            if (DateTime.Now.Ticks - pretime < TimeSpan.TicksPerSecond / 2)
                return;
            pretime = DateTime.Now.Ticks;
            Application.DoEvents();
            // The flag turns false once the application has no open form.
            continueFlag = Application.OpenForms.Count > 0;
        }
    }
}
