/*
 * Adds, removes and checks context-menu style entries under HKEY_CLASSES_ROOT from the options
 * form, in three groups: one fixed key, an entry on two extension keys, and per-format image
 * entries on the same two keys. Each group's wrapper applies a per-key helper to both extension
 * keys, and each helper first follows the extension key's default value to the file class it
 * names, so the entry lands on that class key when one is set. Registration writes a display text
 * and a command subkey, and each check rebuilds and compares the same strings, so a writer and its
 * check must change together. Image entries keep a backup copy of an earlier entry and removal
 * restores from it. Most failures are swallowed; register methods show the exception text in an
 * error box.
 */
using System;
using System.Data;
using System.IO;
using System.Management;
using System.Windows.Forms;
using Microsoft.VisualBasic.CompilerServices;
using Microsoft.Win32;

namespace PhotoStamper {
    public partial class OptionsWindow : System.Windows.Forms.Form {

        #region "Additional Methods"

        /// <summary>
        /// CreateSubKey opens the key if it already exists, so calling this again just rewrites
        /// both default values. The command is the running executable's path between a prefix and a
        /// suffix string, which IsShellMenuRegistered rebuilds exactly.
        /// </summary>
        private void RegisterShellMenu() {
            try {
                using (RegistryKey entry = Registry.ClassesRoot.CreateSubKey(ClassIdLookup.Lookup(-1595333247)), command = entry.CreateSubKey(ClassIdLookup.Lookup(-1595333179))) {
                    entry.SetValue(string.Empty, ClassIdLookup.Lookup(-1595333211));
                    command.SetValue(string.Empty, ClassIdLookup.Lookup(-1595334722) + Application.ExecutablePath + ClassIdLookup.Lookup(-1595340719));
                }
            } catch (Exception exception) {
                // Any registry failure, such as missing write access to HKEY_CLASSES_ROOT, shows
                // the full exception text instead of propagating.
                MessageBox.Show(this, exception.ToString(), ClassIdLookup.Lookup(-1595333133), MessageBoxButtons.OK, MessageBoxIcon.Hand);
            }
        }

        /// <summary>
        /// DeleteSubKeyTree throws when the key is absent, so removing an entry that was never
        /// registered is silently ignored.
        /// </summary>
        private void UnregisterShellMenu() {
            try {
                Registry.ClassesRoot.DeleteSubKeyTree(ClassIdLookup.Lookup(-1595333247));
            } catch (Exception) {
            }
        }

        private bool IsShellMenuRegistered() {
            try {
                using (RegistryKey key = Registry.ClassesRoot.OpenSubKey(ClassIdLookup.Lookup(-1595333247)), command = key.OpenSubKey(ClassIdLookup.Lookup(-1595333179))) {
                    // A missing key makes the OpenSubKey call on it throw, and a missing default
                    // value makes Equals throw. Both land in the catch and give false.
                    if (key.GetValue(string.Empty).Equals(ClassIdLookup.Lookup(-1595333211))) {
                        if (command.GetValue(string.Empty).Equals(ClassIdLookup.Lookup(-1595334722) + Application.ExecutablePath + ClassIdLookup.Lookup(-1595340719))) {
                            return true;
                        }
                    }
                }
            } catch (Exception) {
            }
            return false;
        }

        /// <summary>
        /// Each extension key is handled separately, so a failure on the first shows its own error
        /// box and the second is still attempted.
        /// </summary>
        private void RegisterFileMenus() {
            RegisterExtensionKey(ClassIdLookup.Lookup(-1595341192));
            RegisterExtensionKey(ClassIdLookup.Lookup(-1595341197));
        }

        /// <summary>
        /// Example: if the extension key's default value names a class, the entry is written under
        /// that class key. If the default is empty or absent, it is written under the extension key
        /// itself. If the extension key does not exist, nothing is written and no error appears.
        /// </summary>
        private void RegisterExtensionKey(string parent) {
            try {
                RegistryKey key = Registry.ClassesRoot.OpenSubKey(parent, true);
                if (key != null) {
                    object fileClass = key.GetValue(string.Empty);
                    if ((fileClass != null) && (fileClass.ToString().Length > 0)) {
                        key.Close();
                        // If the named class key does not exist, key becomes null and the write
                        // below is skipped.
                        key = Registry.ClassesRoot.OpenSubKey(Conversions.ToString(fileClass), true);
                    }
                }
                if (key != null) {
                    using (RegistryKey entry = key.CreateSubKey(ClassIdLookup.Lookup(-1595333137)), command = entry.CreateSubKey(ClassIdLookup.Lookup(-1595333179))) {
                        entry.SetValue(string.Empty, ClassIdLookup.Lookup(-1595333620));
                        // Unlike the fixed entry, this command points at a file in the
                        // application's startup folder. IsExtensionKeyRegistered compares against
                        // the same concatenation.
                        command.SetValue(string.Empty, ClassIdLookup.Lookup(-1595334722) + Path.Combine(Application.StartupPath, ClassIdLookup.Lookup(-1595340746)) + ClassIdLookup.Lookup(-1595340719));
                    }
                    key.Close();
                }
            } catch (Exception exception) {
                MessageBox.Show(this, exception.ToString(), ClassIdLookup.Lookup(-1595333133), MessageBoxButtons.OK, MessageBoxIcon.Hand);
            }
        }

        private void UnregisterFileMenus() {
            UnregisterExtensionKey(ClassIdLookup.Lookup(-1595341192));
            UnregisterExtensionKey(ClassIdLookup.Lookup(-1595341197));
        }

        /// <summary>
        /// Follows the same class resolution as registration. A missing entry makes
        /// DeleteSubKeyTree throw, and that is swallowed.
        /// </summary>
        private void UnregisterExtensionKey(string parent) {
            try {
                RegistryKey key;
                key = Registry.ClassesRoot.OpenSubKey(parent, true);
                if (key != null) {
                    object fileClass = key.GetValue(string.Empty);
                    if ((fileClass != null) && (fileClass.ToString().Length > 0)) {
                        key = Registry.ClassesRoot.OpenSubKey(Conversions.ToString(fileClass), true);
                    }
                }
                if (key != null) {
                    key.DeleteSubKeyTree(ClassIdLookup.Lookup(-1595333137));
                }
            } catch (Exception) {
            }
        }

        private bool AreFileMenusRegistered() {
            // The non-short-circuit & evaluates both keys, and the result is true only when both
            // carry the entry.
            return (IsExtensionKeyRegistered(ClassIdLookup.Lookup(-1595341192)) & IsExtensionKeyRegistered(ClassIdLookup.Lookup(-1595341197)));
        }

        private bool IsExtensionKeyRegistered(string parent) {
            try {
                RegistryKey key;
                key = Registry.ClassesRoot.OpenSubKey(parent);
                if (key != null) {
                    object fileClass = key.GetValue(string.Empty);
                    if ((fileClass != null) && (fileClass.ToString().Length > 0)) {
                        key = Registry.ClassesRoot.OpenSubKey(Conversions.ToString(fileClass));
                    }
                }
                if (key != null) {
                    // Reads the command text from one nested path looked up by its own id, rather
                    // than opening the entry and command keys in turn.
                    key = key.OpenSubKey(ClassIdLookup.Lookup(-1595333590));
                    if (key != null) {
                        object command = key.GetValue(string.Empty);
                        if ((command != null) && command.Equals(ClassIdLookup.Lookup(-1595334722) + Path.Combine(Application.StartupPath, ClassIdLookup.Lookup(-1595340746)) + ClassIdLookup.Lookup(-1595340719))) {
                            return true;
                        }
                    }
                }
            }
            catch (Exception)
            {
            }
            return false;
        }

        /// <summary>
        /// Static, so error boxes raised by the helper have no owner window.
        /// </summary>
        private static void RegisterImageEntries(ImageType format) {
            RegisterImageEntry(ClassIdLookup.Lookup(-1595341192), format);
            RegisterImageEntry(ClassIdLookup.Lookup(-1595341197), format);
        }

        private static void RegisterImageEntry(string parent, ImageType format) {
            try {
                RegistryKey key;
                String entryName;
                key = Registry.ClassesRoot.OpenSubKey(parent, true);
                if (key != null) {
                    object fileClass = key.GetValue(string.Empty);
                    if ((fileClass != null) && (fileClass.ToString().Length > 0)) {
                        key = Registry.ClassesRoot.OpenSubKey(Conversions.ToString(fileClass), true);
                    }
                }
                if (key != null) {
                    RegistryKey classKey = key;
                    RegistryKey commandKey;
                    // The format's integer value indexes both extensionKeys and menuTexts, so the
                    // two arrays must share ImageType's order. An out-of-range value throws and
                    // ends in the error box.
                    entryName = ClassIdLookup.Lookup(-1595333553) + extensionKeys[(int) format];
                    key = key.CreateSubKey(entryName);
                    // Opened read-only. For a newly created entry it is null and no backup is
                    // made.
                    commandKey = key.OpenSubKey(ClassIdLookup.Lookup(-1595333179));
                    if (commandKey != null) {
                        string previousCommand = Conversions.ToString(commandKey.GetValue(string.Empty));
                        // The existing command is lowercased before the search, so the marker text
                        // only matches in lowercase. An absent command value gives null and skips
                        // the backup.
                        if ((previousCommand != null) && (previousCommand.ToLower().IndexOf(ClassIdLookup.Lookup(-1595333508), 0) == -1)) {
                            // The backup sits beside the entry under the same class key, named by
                            // replacing one substring of the entry name. It receives a full copy
                            // of the entry as it stood before being overwritten.
                            string backupName = entryName.Replace(ClassIdLookup.Lookup(-1595333523), ClassIdLookup.Lookup(-1595333531));
                            CopyRegistryKey(key, classKey.CreateSubKey(backupName));
                        }
                    }
                    try {
                        // This subkey may not exist, so the exception is ignored and the step only
                        // clears it when present.
                        key.DeleteSubKeyTree(ClassIdLookup.Lookup(-1595333489));
                    }
                    catch (Exception) {
                    }
                    // The command subkey's default value becomes the format's menuTexts entry,
                    // which is the value IsImageEntryRegistered compares against.
                    key = key.CreateSubKey(ClassIdLookup.Lookup(-1595333179));
                    key.SetValue(string.Empty, menuTexts[(int) format]);
                }
            } catch (Exception exception) {
                MessageBox.Show(exception.ToString(), ClassIdLookup.Lookup(-1595333133), MessageBoxButtons.OK, MessageBoxIcon.Hand);
            }
        }

        private static void UnregisterImageEntries(ImageType format) {
            UnregisterImageEntry(ClassIdLookup.Lookup(-1595341192), format);
            UnregisterImageEntry(ClassIdLookup.Lookup(-1595341197), format);
        }

        /// <summary>
        /// Trace: with a backup present, fallbackCommand stays null, the entry tree is deleted and
        /// the backup is copied into a fresh entry. With no backup and a readable fallback key, the
        /// entry is kept and its command is set to the fallback text. With neither, the entry is
        /// deleted.
        /// </summary>
        private static void UnregisterImageEntry(string parent, ImageType format) {
            try {
                RegistryKey key;
                String entryName;
                RegistryKey backupKey;
                String fallbackCommand;
                string backupName;
                key = Registry.ClassesRoot.OpenSubKey(parent, true);
                if (key != null) {
                    object fileClass = key.GetValue(string.Empty);
                    if ((fileClass != null) && (fileClass.ToString().Length > 0)) {
                        key = Registry.ClassesRoot.OpenSubKey(Conversions.ToString(fileClass), true);
                    }
                }
                if (key != null){
                    // fallbackCommand stays null when a backup exists or the fallback lookup
                    // fails; null decides below whether the entry is overwritten or deleted.
                    fallbackCommand = null;
                    entryName = ClassIdLookup.Lookup(-1595333553) + extensionKeys[(int) format];
                    backupName = entryName.Replace(ClassIdLookup.Lookup(-1595333523), ClassIdLookup.Lookup(-1595333531));
                    backupKey = key.OpenSubKey(backupName);
                    if (backupKey == null) {
                        try {
                            // A missing fallback key returns null, so GetValue throws and
                            // fallbackCommand stays null.
                            RegistryKey fallbackKey = Registry.ClassesRoot.OpenSubKey(ClassIdLookup.Lookup(-1595333443));
                            fallbackCommand = Conversions.ToString(fallbackKey.GetValue(string.Empty));
                        }
                        catch (Exception) {
                        }
                    }
                    if (fallbackCommand != null) {
                        key = key.CreateSubKey(entryName);
                        try {
                            key.DeleteSubKeyTree(ClassIdLookup.Lookup(-1595333489));
                        }
                        catch (Exception) {
                        }
                        key = key.CreateSubKey(ClassIdLookup.Lookup(-1595333179));
                        key.SetValue(string.Empty, fallbackCommand);
                    }
                    else {
                        // If the entry does not exist, this throws into the outer catch, which
                        // also skips copying the backup below.
                        key.DeleteSubKeyTree(entryName);
                    }
                    if (backupKey != null) {
                        CopyRegistryKey(backupKey, key.CreateSubKey(entryName));
                    }
                }
            } catch (Exception) {
            }
        }

        private static bool AreImageEntriesRegistered(ImageType format) {
            // Both extension keys are always checked, and the result is true only when both match.
            return (IsImageEntryRegistered(ClassIdLookup.Lookup(-1595341192), format) & IsImageEntryRegistered(ClassIdLookup.Lookup(-1595341197), format));
        }

        private static bool IsImageEntryRegistered(string parent, ImageType format) {
            try {
                RegistryKey key;
                string entryName;
                key = Registry.ClassesRoot.OpenSubKey(parent);
                if (key != null) {
                    object fileClass = key.GetValue(string.Empty);
                    if ((fileClass != null) && (fileClass.ToString().Length > 0)) {
                        key = Registry.ClassesRoot.OpenSubKey(Conversions.ToString(fileClass));
                    }
                }
                if (key != null) {
                    entryName = ClassIdLookup.Lookup(-1595333553) + extensionKeys[(int) format];
                    // Opens the entry and its nested subkey in one step by appending a suffix to
                    // the entry name.
                    key = key.OpenSubKey(entryName + ClassIdLookup.Lookup(-1595333440));
                    if (key != null) {
                        object command = key.GetValue(string.Empty);
                        if ((command != null) && command.Equals(menuTexts[(int) format])) {
                            return true;
                        }
                    }
                }
            }
            catch (Exception) {
            }
            return false;
        }

        /// <summary>
        /// Recursively copies all values and subkeys, each value as stored and with its kind. A null
        /// source or destination copies nothing.
        /// </summary>
        private static void CopyRegistryKey(RegistryKey sourceKey, RegistryKey destinationKey) {
            if (((sourceKey != null) && (destinationKey != null))) {
                string[] valueNames = sourceKey.GetValueNames();
                for (int i = 0; i < valueNames.Length; i++) {
                    string name = valueNames[i];
                    // DoNotExpandEnvironmentNames keeps environment references unexpanded.
                    // Together with GetValueKind below, this lets expandable strings keep both
                    // their text and their kind in the copy.
                    object value = sourceKey.GetValue(name, null, RegistryValueOptions.DoNotExpandEnvironmentNames);
                    destinationKey.SetValue(name, value, sourceKey.GetValueKind(name));
                }
                string[] subKeyNames = sourceKey.GetSubKeyNames();
                for (int i = 0; i < subKeyNames.Length; i++) {
                    string subKeyName = subKeyNames[i];
                    // Destination subkeys are created even when empty, so the copied tree has the
                    // same shape as the source.
                    CopyRegistryKey(sourceKey.OpenSubKey(subKeyName), destinationKey.CreateSubKey(subKeyName));
                }
            }
        }

        #endregion
    }
}
