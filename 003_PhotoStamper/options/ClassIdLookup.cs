namespace PhotoStamper {
    /// <summary>
    /// Stand-in for the program's table of texts by number, which is missing: each text is its number.
    /// Only the Explorer entries' registry names and values are working values, spelled as 001's
    /// PhotoStamperShell writes the same entries, so that both programs agree.
    /// </summary>
    internal static class ClassIdLookup {
        private static readonly System.Collections.Generic.Dictionary<int, string> registryNames = new System.Collections.Generic.Dictionary<int, string> {
            { -1595333247, "Folder\\shell\\PhotoStamper" },
            { -1595333211, "Browse with Photo Stamper" },
            { -1595333179, "Command" },
            { -1595334722, "\"" },
            { -1595340719, "\" \"%1\"" },
            // The file types whose class the view entry goes under.
            { -1595341192, ".jpg" },
            { -1595341197, ".jpeg" },
            { -1595333137, "shell\\PhotoStamperView" },
            { -1595333620, "View with Photo Stamper" },
            { -1595340746, "PhotoStamperView.exe" },
            { -1595333590, "shell\\PhotoStamperView\\Command" },
            { -1595333553, "shell\\" },
            { -1595333440, "\\command" },
            // A command holding this is the program's own and is never backed up.
            { -1595333508, "photostamper" },
            { -1595333523, "shell\\" },
            { -1595333531, "shell\\_prior" },
            { -1595333489, "ddeexec" },
            { -1595333443, "SystemFileAssociations\\image\\shell\\edit\\command" },
        };

        internal static string Lookup(int id) {
            string name;
            return registryNames.TryGetValue(id, out name) ? name : id.ToString();
        }
    }
}
