''' <summary>
''' Holds a fixed table of interface strings and returns one entry chosen by row and column. The
''' single shared method rebuilds a 113-row jagged array on every call, with three strings in each
''' row. It then uses the caller's translate index to pick the row and the language id to pick the
''' column. Column 0 holds a grouping label such as "NameChange" or "Addins", and column 1 holds
''' English display text. Column 2 usually holds a lowercase key, though a few rows repeat the
''' English text there. No state is kept between calls, so calls can come in any order and the table
''' is rebuilt each time.
''' </summary>
Public Class cls_Language


    ''' <summary>
    ''' No return type is declared, so the result is typed Object and callers get the selected
    ''' string boxed as Object. The valid ranges are 0 to 112 for _translate_index and 0 to 2 for
    ''' _language_id, and any other value throws IndexOutOfRangeException. For example,
    ''' xTranslate(1, 12) returns "Wrong password!", xTranslate(0, 12) returns "NameChange" and
    ''' xTranslate(2, 12) returns "name_change".
    ''' </summary>
    Public Shared Function xTranslate(ByVal _language_id As Integer, ByVal _translate_index As UInt32)
        ' The bound 112 gives 113 slots, indexed 0 through 112. A new row needs this bound raised
        ' first, because assigning M_array(113) would throw.
        Dim M_array(112)() As String
        ' Rows 0 and 7 hold identical strings, so either index yields the same result in every
        ' column.
        M_array(0) = New String() {"FileTypes", "Playlist", "filetypes"}
        M_array(1) = New String() {"NameChange", "Name's maximal length", "name_change"}
        M_array(2) = New String() {"NameChange", "Invalid character in name", "name_change"}
        ' In this row column 2 repeats the English sentence instead of a key, so language id 2
        ' returns "Minimal name's length is 5". Rows 18, 33, 53, 69 and 101 follow the same
        ' pattern.
        M_array(3) = New String() {"NameChange", "Minimal name's length is 5", "Minimal name's length is 5"}
        M_array(4) = New String() {"NameChange", "Name's maximal length is 20", "name_change"}
        M_array(5) = New String() {"NameChange", "Name's maximal length is 50", "name_change"}
        M_array(6) = New String() {"NameChange", "Minimal name's length is 2", "name_change"}
        M_array(7) = New String() {"FileTypes", "Playlist", "filetypes"}
        M_array(8) = New String() {"NameChange", "Minimal name's length is 7", "name_change"}
        M_array(9) = New String() {"NameChange", "Empty name", "name_change"}
        M_array(10) = New String() {"NameChange", "Old password:", "name_change"}
        M_array(11) = New String() {"NameChange", "New password:", "name_change"}
        M_array(12) = New String() {"NameChange", "Wrong password!", "name_change"}
        M_array(13) = New String() {"NameChange", "400 Bad request!", "name_change"}
        M_array(14) = New String() {"NameChange", "404 User not found!", "name_change"}
        M_array(15) = New String() {"NameChange", "Options", "name_change"}
        M_array(16) = New String() {"NameChange", "URL", "name_change"}
        M_array(17) = New String() {"NameChange", "Channel name:", "name_change"}
        ' Note the wording difference from row 3: this entry reads "name length" without the
        ' possessive, so the two rows are distinct strings.
        M_array(18) = New String() {"NameChange", "Minimal name length is 3", "Minimal name length is 3"}
        M_array(19) = New String() {"NameChange", "Maximal name length is 120", "name_change"}
        M_array(20) = New String() {"NameChange", "About", "name_change"}
        M_array(21) = New String() {"NameChange", "No Internet access!", "name_change"}
        M_array(22) = New String() {"NameChange", "Checking for update", "name_change"}
        M_array(23) = New String() {"NameChange", "No new update!", "name_change"}
        M_array(24) = New String() {"NameChange", "You are using the latest version of LoGMaster editor", "name_change"}
        M_array(25) = New String() {"NameChange", "New version is available!", "name_change"}
        M_array(26) = New String() {"NameChange", "Downloading...", "name_change"}
        M_array(27) = New String() {"NameChange", "About :", "name_change"}
        M_array(28) = New String() {"NameChange", "Description", "name_change"}
        M_array(29) = New String() {"NameChange", "Name", "name_change"}
        M_array(30) = New String() {"NameChange", "Size", "name_change"}
        M_array(31) = New String() {"NameChange", "Time", "name_change"}
        M_array(32) = New String() {"NameChange", "Custom Action", "name_change"}
        M_array(33) = New String() {"NameChange", "Action", "Action"}
        ' Visual Basic string literals have no escape sequences, so both backslashes are part of
        ' the returned text "\Exclude\". The same holds for "\include\" in the next row.
        M_array(34) = New String() {"NameChange", "EXE File", "name_change"}
        M_array(35) = New String() {"NameChange", "Parameter", "name_change"}
        M_array(36) = New String() {"NameChange", "Base Namespace", "name_change"}
        M_array(37) = New String() {"NameChange", "Change", "name_change"}
        ' "No" also appears at row 97 under the "Language" label. The two indexes return the same
        ' column 1 text but different labels and keys.
        M_array(38) = New String() {"NameChange", "Remove", "name_change"}
        M_array(39) = New String() {"NameChange", "Add", "name_change"}
        M_array(40) = New String() {"NameChange", "Namespace", "name_change"}
        M_array(41) = New String() {"NameChange", "\Exclude\", "name_change"}
        M_array(42) = New String() {"NameChange", "\include\", "name_change"}
        M_array(43) = New String() {"NameChange", "Delete Modifier", "name_change"}
        M_array(44) = New String() {"NameChange", "Yes", "name_change"}
        M_array(45) = New String() {"NameChange", "No", "name_change"}
        ' Rows 46 to 60 share the "Addins" label in column 0. All of them except row 53 use
        ' "addins" as the column 2 key.
        M_array(46) = New String() {"Addins", "Remove recent addin history", "addins"}
        M_array(47) = New String() {"Addins", "Remove", "addins"}
        M_array(48) = New String() {"Addins", "Addin Name: ", "addins"}
        M_array(49) = New String() {"Addins", "Addin Full Name:", "addins"}
        ' Row 100 has the same English text but carries the "Language" label and key. Editing one
        ' of these rows leaves the other unchanged.
        M_array(50) = New String() {"Addins", "Load By:", "addins"}
        M_array(51) = New String() {"Addins", "Version:", "addins"}
        M_array(52) = New String() {"Addins", "Please select an addin first!", "addins"}
        M_array(53) = New String() {"Addins", "Addin Description:", "Addin Description:"}
        M_array(54) = New String() {"Addins", "Addin Location:", "addins"}
        M_array(55) = New String() {"Addins", "Replace Module", "addins"}
        M_array(56) = New String() {"Addins", "Are you sure you want to remove this addin?", "addins"}
        ' This row is an exact copy of row 1, so indexes 1 and 64 return identical strings in all
        ' three columns.
        M_array(57) = New String() {"Addins", "Addin is installed successfully. Once you restart LoGMaster, you will see that Addin inside your Addins Menu", "addins"}
        M_array(58) = New String() {"Addins", "Please put the LoGM.dll file in your addin inside your project to make sure LoGMaster assign installation ID", "addins"}
        M_array(59) = New String() {"Addins", "Are you sure you want to restart now?", "addins"}
        M_array(60) = New String() {"Addins", "Default language is English, Make sure to add your language to Languages folder", "addins"}
        M_array(61) = New String() {"Language", "C# Add", "language"}
        M_array(62) = New String() {"Language", "Database Connection", "language"}
        M_array(63) = New String() {"Language", "Database File", "language"}
        M_array(64) = New String() {"NameChange", "Name's maximal length", "name_change"}
        M_array(65) = New String() {"Language", "Connect", "language"}
        M_array(66) = New String() {"Language", "Connect to target SQL Database file(.MDB) or access database (.MDF) file", "language"}
        M_array(67) = New String() {"Language", "CREATE PLUGIN", "language"}
        M_array(68) = New String() {"Language", "Plugin Information", "language"}
        M_array(69) = New String() {"Language", "Name:", "Name:"}
        M_array(70) = New String() {"Language", "Display Name:", "language"}
        M_array(71) = New String() {"Language", "Title Name:", "language"}
        M_array(72) = New String() {"Language", "Base Namespace", "language"}
        M_array(73) = New String() {"Language", "Category Name:", "language"}
        M_array(74) = New String() {"Language", "Description:", "language"}
        M_array(75) = New String() {"Language", "Version:", "language"}
        M_array(76) = New String() {"Language", "Please enter your addin's file name including the file extension", "language"}
        M_array(77) = New String() {"Language", "Addin Information", "language"}
        M_array(78) = New String() {"Language", "Select Project", "language"}
        M_array(79) = New String() {"Language", "No projects is open.", "language"}
        M_array(80) = New String() {"Language", "Please open project to build", "language"}
        M_array(81) = New String() {"Language", "Check list", "language"}
        ' The label here is "Addins" while the key is "language". Grouping rows by column 0
        ' therefore gives a different result than grouping by column 2 for this index.
        M_array(82) = New String() {"Language", "Description :", "language"}
        M_array(83) = New String() {"Language", "Type your description here. Describe your addin creation", "language"}
        M_array(84) = New String() {"Language", "Step by step :", "language"}
        M_array(85) = New String() {"Language", "End-User Manual :", "language"}
        M_array(86) = New String() {"Language", "Please click help behind to add your manual", "language"}
        M_array(87) = New String() {"Language", "For every addin install there is different detail. For example, if you are upgrading your addin, You must drop your addin with your dll file with the same dll name, References to the new dll files that's the same as the old dll project. If you ever change Root Class name and Namespace for unknown reason, Please change your namespace earlier except root class, because root class is changed by LoGMaster in your next builds", "language"}
        M_array(88) = New String() {"Language", "Peoples who help build this addin (Awesome peoples) :", "language"}
        M_array(89) = New String() {"Addins", "Google Arranged Peoples", "language"}
        M_array(90) = New String() {"Language", "Input your help detail here.", "language"}
        M_array(91) = New String() {"Language", "Builtin Addin", "language"}
        M_array(92) = New String() {"Language", "Addin With Manager", "language"}
        M_array(93) = New String() {"Language", "Addin Updater", "language"}
        M_array(94) = New String() {"Language", "Addin Help", "language"}
        M_array(95) = New String() {"Language", "X Help", "language"}
        M_array(96) = New String() {"Language", "Help", "language"}
        M_array(97) = New String() {"Language", "No", "language"}
        M_array(98) = New String() {"Language", "Error to build addin!", "language"}
        M_array(99) = New String() {"Language", "Beta Installing...", "language"}
        ' The text begins with a leading space, and the space is returned unchanged as part of the
        ' string.
        M_array(100) = New String() {"Language", "Addin is installed successfully. Once you restart LoGMaster, you will see that Addin inside your Addins Menu", "language"}
        M_array(101) = New String() {"Language", "Addin is ready to install!", "Addin is ready to install!"}
        M_array(102) = New String() {"Language", "Addin not saved, Cannot create installer.", "language"}
        M_array(103) = New String() {"Language", "Build is failed or installation file is not created", "language"}
        M_array(104) = New String() {"Language", "File Graphic was not found!", "language"}
        ' This last row uses index 112, which equals the declared bound. The label contains a
        ' space here, while its column 2 key uses an underscore.
        M_array(105) = New String() {"Language", "click to add image", "language"}
        M_array(106) = New String() {"Language", "Select your addin graphic here. Click Me!", "language"}
        M_array(107) = New String() {"Language", " Create Addin", "language"}
        M_array(108) = New String() {"Language", "Save Project", "language"}
        M_array(109) = New String() {"Language", "Building Addin...", "language"}
        M_array(110) = New String() {"Language", "Want to know about the team who built this beta programme?", "language"}
        M_array(111) = New String() {"Language", "We have 6 people in our team. Tomas Brink is the people who build LoGMaster and Built In Addins. Lena Vogt and Marco Reyes is from Indonesia. Ivo Klein is from Vietnam, Nora Hale is from Russian, and last is Paul Dunn is from United States.", "language"}
        M_array(112) = New String() {"Project Moduler", "DBBuilder", "project_moduler"}
        ' The row is fetched first, and its string array is then indexed by column. Every slot
        ' from 0 to 112 is assigned above, so the row lookup never returns Nothing for an in-range
        ' index. For example, _translate_index 112 with _language_id 2 returns "project_moduler".
        Return M_array(_translate_index)(_language_id)
    End Function


End Class
