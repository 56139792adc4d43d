Namespace EncodedStrings
''' <summary>
''' The front end's texts, control names, formats and resource keys, one entry for each number that
''' the files call.
''' </summary>
Class StringTable
    ''' <summary>
    ''' Returns a fixed literal, and so does every other entry. The class holds no state, so callers
    ''' can use any entry at any time, in any order.
    ''' </summary>
    Shared Function GetString16() As String
        Return "Status"
    End Function
    Shared Function GetString17() As String
        Return "Success"
    End Function
    Shared Function GetString18() As String
        Return "Warning"
    End Function
    Shared Function GetString19() As String
        Return "Error"
    End Function
    Shared Function GetString20() As String
        Return "Downloading"
    End Function
    Shared Function GetString21() As String
        Return "Scheduled"
    End Function
    Shared Function GetString22() As String
        Return "DownloadStarted"
    End Function
    Shared Function GetString23() As String
        Return "Refresh"
    End Function
    Shared Function GetString24() As String
        Return "https://www.evnodex.com.au/"
    End Function
    Shared Function GetString25() As String
        Return "EvnoDex Downloader started."
    End Function
    Shared Function GetString26() As String
        Return "-"
    End Function
    Shared Function GetString27() As String
        Return "Version {0}"
    End Function
    Shared Function GetString28() As String
        Return ""
    End Function
    ''' <summary>
    ''' "tt" is two characters long, so .NET reads it as a custom format, not a standard one. It
    ''' yields only the culture's AM or PM designator, which is empty for cultures that define none.
    ''' </summary>
    Shared Function GetString29() As String
        Return "tt"
    End Function
    Shared Function GetString30() As String
        Return "Settings applied."
    End Function
    ''' <summary>
    ''' The tests look for this exact text in column 2 of the log, both to know the window is ready
    ''' and to count restarts. Changing the wording breaks them.
    ''' </summary>
    Shared Function GetString31() As String
        Return "Waiting for the next download."
    End Function
    Shared Function GetString32() As String
        Return "Downloader stopped."
    End Function
    ''' <summary>
    ''' The tests expect String.Format(GetString33(), 3) to produce "Program list refreshed: 3
    ''' programs.", so the count must stay in the single slot.
    ''' </summary>
    Shared Function GetString33() As String
        Return "Program list refreshed: {0} programs."
    End Function
    Shared Function GetString34() As String
        Return "No programs were found."
    End Function
    Shared Function GetString35() As String
        Return "Downloading {0}."
    End Function
    ''' <summary>
    ''' Takes three values. For example, String.Format(GetString36(), "National News", 1, 2) gives
    ''' "National News: segment 1 of 2 downloaded."
    ''' </summary>
    Shared Function GetString36() As String
        Return "{0}: segment {1} of {2} downloaded."
    End Function
    Shared Function GetString37() As String
        Return "{0} downloaded."
    End Function
    ''' <summary>
    ''' Two slots. The second sits after the colon, so whatever reason text fills it ends the
    ''' message.
    ''' </summary>
    Shared Function GetString38() As String
        Return "Download of {0} failed: {1}"
    End Function
    Shared Function GetString39() As String
        Return "{0} was not downloaded."
    End Function
    ''' <summary>
    ''' The leading space lets this piece follow a sentence directly. GetString41 starts with a
    ''' space too.
    ''' </summary>
    Shared Function GetString40() As String
        Return " Retry {0} of {1}"
    End Function
    Shared Function GetString41() As String
        Return " in {0} seconds."
    End Function
    ''' <summary>
    ''' The test that stops the downloader expects the stop/start link to read GetString49 ("Start")
    ''' afterwards, so this pair is checked by name.
    ''' </summary>
    Shared Function GetString42() As String
        Return "Stop"
    End Function
    ''' <summary>
    ''' The tests expect GetString31() &amp; String.Format(GetString43(), 1) to give "Waiting for
    ''' the next download. - 1 errors". The leading space and dash divide the two parts.
    ''' </summary>
    Shared Function GetString43() As String
        Return " - {0} errors"
    End Function
    Shared Function GetString44() As String
        Return "Refreshing the program list..."
    End Function
    Shared Function GetString45() As String
        Return "Downloading {0}"
    End Function
    ''' <summary>
    ''' Begins with a comma and a space, so it extends another text rather than standing alone, as
    ''' in "Downloading X, segment 1 of 3".
    ''' </summary>
    Shared Function GetString46() As String
        Return ", segment {0} of {1}"
    End Function
    Shared Function GetString47() As String
        Return "Downloading..."
    End Function
    Shared Function GetString48() As String
        Return "Downloader stopped"
    End Function
    Shared Function GetString49() As String
        Return "Start"
    End Function
    ''' <summary>
    ''' The tests expect the files column to read "sa_news_1.wav, sa_news_2.wav", which is the file
    ''' names joined with this separator.
    ''' </summary>
    Shared Function GetString50() As String
        Return ", "
    End Function
    Shared Function GetString51() As String
        Return "No audio segments"
    End Function
    Shared Function GetString52() As String
        Return "Not scheduled"
    End Function
    Shared Function GetString53() As String
        Return "-"
    End Function
    ''' <summary>
    ''' "{0}{1}" are placed back to back with nothing between them. Any spacing or line break
    ''' between the two values has to come from the arguments themselves.
    ''' </summary>
    Shared Function GetString54() As String
        Return "Start:{0}{1}"
    End Function
    Shared Function GetString55() As String
        Return "End:{0}{1}"
    End Function
    Shared Function GetString56() As String
        Return "Segments:{0}{1}"
    End Function
    Shared Function GetString57() As String
        Return "0"
    End Function
    ''' <summary>
    ''' Same wording as GetString40, but in lower case, inside parentheses and without a period.
    ''' </summary>
    Shared Function GetString58() As String
        Return " (retry {0} of {1})"
    End Function
    Shared Function GetString59() As String
        Return "The EvnoDex settings are not valid."
    End Function
    ''' <summary>
    ''' GetString59 to GetString64 are each a single line or fragment, and none ends in a newline.
    ''' Any line breaks between them have to come from the code that joins them.
    ''' </summary>
    Shared Function GetString60() As String
        Return "Check your username, password and download folder"
    End Function
    Shared Function GetString61() As String
        Return "in the Settings dialog."
    End Function
    Shared Function GetString62() As String
        Return "If the problem continues, please contact"
    End Function
    Shared Function GetString63() As String
        Return " support."
    End Function
    Shared Function GetString64() As String
        Return "Thank you."
    End Function
    Shared Function GetString65() As String
        Return "This version of the EvnoDex Downloader is no longer supported."
    End Function
    Shared Function GetString66() As String
        Return "Please install the latest version."
    End Function
    ''' <summary>
    ''' Ends in a space, so whatever text is appended stays apart from "from". GetString68 then
    ''' supplies the closing period.
    ''' </summary>
    Shared Function GetString67() As String
        Return "The latest version is available from "
    End Function
    Shared Function GetString68() As String
        Return "."
    End Function
    Shared Function GetString69() As String
        Return "Thank you."
    End Function
    Shared Function GetString70() As String
        Return "The EvnoDex service reported an error."
    End Function
    Shared Function GetString71() As String
        Return "Please try again later."
    End Function
    Shared Function GetString72() As String
        Return "The audio format is not supported."
    End Function
    Shared Function GetString73() As String
        Return "The EvnoDex service cannot be reached. Please check your network connection."
    End Function
    Shared Function GetString74() As String
        Return "An unknown error occurred."
    End Function
    ''' <summary>
    ''' GetString75 to GetString81 are short labels. They hold no slots and take no arguments.
    ''' </summary>
    Shared Function GetString75() As String
        Return "Settings error"
    End Function
    Shared Function GetString76() As String
        Return "Version error"
    End Function
    Shared Function GetString77() As String
        Return "Service error"
    End Function
    Shared Function GetString78() As String
        Return "Audio format error"
    End Function
    Shared Function GetString79() As String
        Return "File not found"
    End Function
    Shared Function GetString80() As String
        Return "Network error"
    End Function
    Shared Function GetString81() As String
        Return "Unknown error"
    End Function
    Shared Function GetString82() As String
        Return "Download Selected"
    End Function
    Shared Function GetString83() As String
        Return "Download All"
    End Function
    Shared Function GetString84() As String
        Return "The downloader is busy. Please wait until it has finished."
    End Function
    ''' <summary>
    ''' "[N]" is plain text, not a format slot, so String.Format leaves it alone. It matches
    ''' GetString86 exactly, so a Replace of GetString86 can put a count, or GetString87, in its
    ''' place.
    ''' </summary>
    Shared Function GetString85() As String
        Return "Download [N] programs now?"
    End Function
    Shared Function GetString86() As String
        Return "[N]"
    End Function
    Shared Function GetString87() As String
        Return "all"
    End Function
    Shared Function GetString88() As String
        Return "The settings cannot be changed while the downloader is busy."
    End Function
    Shared Function GetString89() As String
        Return "EvnoDex Downloader"
    End Function
    Shared Function GetString90() As String
        Return "The downloader keeps running here. Use Exit in this menu to quit."
    End Function
    Shared Function GetString91() As String
        Return "Exiting stops all scheduled downloads."
    End Function
    Shared Function GetString92() As String
        Return "Do you want to exit the EvnoDex Downloader?"
    End Function
    Shared Function GetString93() As String
        Return "Exit EvnoDex Downloader"
    End Function
    ''' <summary>
    ''' Formatting an address into "mailto:{0}" gives a URI that asks the system's mail handler to
    ''' open a new message to that address.
    ''' </summary>
    Shared Function GetString94() As String
        Return "mailto:{0}"
    End Function
    ''' <summary>
    ''' This pattern gives a 24-hour clock with a two-digit hour, 00 to 23. For example, 1:05:09 in
    ''' the afternoon shows as "13:05:09".
    ''' </summary>
    Shared Function GetString95() As String
        Return "HH:mm:ss"
    End Function
    ''' <summary>
    ''' This pattern gives a 12-hour clock with no leading zero, plus the designator. The same
    ''' moment shows as "1:05:09 PM" under a culture whose designators are AM and PM. The time test
    ''' relies on that trailing "M".
    ''' </summary>
    Shared Function GetString96() As String
        Return "h:mm:ss tt"
    End Function
    ''' <summary>
    ''' This pattern gives the full weekday name, the day without a leading zero, the full month
    ''' name and a four-digit year, all taken from the current culture. The tests format the current
    ''' date with this same pattern and compare the result to the date label.
    ''' </summary>
    Shared Function GetString97() As String
        Return "dddd, d MMMM yyyy"
    End Function
    ''' <summary>
    ''' Holds only a single slot, so the output is the argument's default string form with nothing
    ''' added.
    ''' </summary>
    Shared Function GetString98() As String
        Return "{0}"
    End Function
    ''' <summary>
    ''' Relative-time texts. Each slot takes a count, and GetString101 with GetString102 (and the
    ''' similar pairs after them) give plural and singular unit words.
    ''' </summary>
    Shared Function GetString99() As String
        Return "{0} days ago"
    End Function
    Shared Function GetString101() As String
        Return "days"
    End Function
    Shared Function GetString102() As String
        Return "day"
    End Function
    Shared Function GetString103() As String
        Return "{0} hours ago"
    End Function
    Shared Function GetString104() As String
        Return "hours"
    End Function
    Shared Function GetString105() As String
        Return "hour"
    End Function
    Shared Function GetString106() As String
        Return "{0} minutes ago"
    End Function
    Shared Function GetString107() As String
        Return "minutes"
    End Function
    Shared Function GetString108() As String
        Return "minute"
    End Function
    Shared Function GetString109() As String
        Return "less than a minute ago"
    End Function
    ''' <summary>
    ''' Two slots. For example, String.Format(GetString110(), 2, 5) gives "in 2 days 5 hours".
    ''' </summary>
    Shared Function GetString110() As String
        Return "in {0} days {1} hours"
    End Function
    Shared Function GetString111() As String
        Return "in {0} hours {1} minutes"
    End Function
    Shared Function GetString112() As String
        Return "in {0} minutes"
    End Function
    ''' <summary>
    ''' Differs from GetString41 in two ways: it has no leading space and no closing period.
    ''' </summary>
    Shared Function GetString113() As String
        Return "in {0} seconds"
    End Function
    Shared Function GetString114() As String
        Return "seconds"
    End Function
    Shared Function GetString115() As String
        Return "second"
    End Function
    ''' <summary>
    ''' The first slot takes a text and the second takes a time text after "next download".
    ''' GetString110 to GetString113 produce text of that kind.
    ''' </summary>
    Shared Function GetString116() As String
        Return "{0}, next download {1}"
    End Function
    ''' <summary>
    ''' Five slots. For example, String.Format(GetString117(), "x", 1, 2, 3, 4) gives "x (up 1 d 2 h
    ''' 3 m 4 s)".
    ''' </summary>
    Shared Function GetString117() As String
        Return "{0} (up {1} d {2} h {3} m {4} s)"
    End Function
    Shared Function GetString118() As String
        Return "Checking for updates..."
    End Function
    Shared Function GetString119() As String
        Return "The update check failed: {0}"
    End Function
    ''' <summary>
    ''' Has the same text as GetString119, but each number is its own entry, so editing one does not
    ''' change the other.
    ''' </summary>
    Shared Function GetString120() As String
        Return "The update check failed: {0}"
    End Function
    Shared Function GetString121() As String
        Return "Version {0} is available."
    End Function
    Shared Function GetString122() As String
        Return "The EvnoDex Downloader is up to date."
    End Function
    ''' <summary>
    ''' Strings such as "B_Settings", "LV_Logs" and "L_DownloadPath" match the names of the window's
    ''' control fields that the tests read directly.
    ''' </summary>
    Shared Function GetString123() As String
        Return "B_Settings"
    End Function
    Shared Function GetString124() As String
        Return "Settings"
    End Function
    ''' <summary>
    ''' Font family names. As a name, a string must match an installed family exactly.
    ''' </summary>
    Shared Function GetString125() As String
        Return "Segoe UI Semilight"
    End Function
    Shared Function GetString126() As String
        Return "L_MainTitle"
    End Function
    Shared Function GetString127() As String
        Return "EvnoDex Downloader"
    End Function
    Shared Function GetString128() As String
        Return "The EvnoDex Downloader is running."
    End Function
    Shared Function GetString129() As String
        Return "EvnoDex Downloader"
    End Function
    ''' <summary>
    ''' "TB_TrayIcon.Icon" has the shape of a WinForms resource key: a control name, a dot, then a
    ''' property.
    ''' </summary>
    Shared Function GetString130() As String
        Return "TB_TrayIcon.Icon"
    End Function
    Shared Function GetString131() As String
        Return "EvnoDex Downloader"
    End Function
    Shared Function GetString132() As String
        Return "TB_TrayIconMenu"
    End Function
    Shared Function GetString133() As String
        Return "M_ShowHide"
    End Function
    Shared Function GetString134() As String
        Return "Show/Hide"
    End Function
    Shared Function GetString135() As String
        Return "M_Settings"
    End Function
    Shared Function GetString136() As String
        Return "Settings"
    End Function
    Shared Function GetString137() As String
        Return "M_Exit"
    End Function
    Shared Function GetString138() As String
        Return "Exit"
    End Function
    Shared Function GetString139() As String
        Return "Segoe UI"
    End Function
    Shared Function GetString140() As String
        Return "B_DownloadNow"
    End Function
    Shared Function GetString141() As String
        Return "TabController1"
    End Function
    Shared Function GetString142() As String
        Return "P_Programs"
    End Function
    Shared Function GetString143() As String
        Return "Programs"
    End Function
    Shared Function GetString144() As String
        Return "L_DownloadPath"
    End Function
    Shared Function GetString145() As String
        Return "-"
    End Function
    Shared Function GetString146() As String
        Return "B_StopStartDownloader"
    End Function
    Shared Function GetString147() As String
        Return "Label1"
    End Function
    Shared Function GetString148() As String
        Return "Status:"
    End Function
    Shared Function GetString149() As String
        Return "B_RefreshProgramList"
    End Function
    Shared Function GetString150() As String
        Return "Refresh list"
    End Function
    Shared Function GetString151() As String
        Return "B_OpenDownloadFolder"
    End Function
    Shared Function GetString152() As String
        Return "Open folder"
    End Function
    Shared Function GetString153() As String
        Return "LV_ProgramList"
    End Function
    Shared Function GetString154() As String
        Return ""
    End Function
    Shared Function GetString155() As String
        Return "Program"
    End Function
    Shared Function GetString156() As String
        Return "Files"
    End Function
    Shared Function GetString157() As String
        Return "Next Download"
    End Function
    Shared Function GetString158() As String
        Return "Last Success"
    End Function
    Shared Function GetString159() As String
        Return "Last Attempt"
    End Function
    Shared Function GetString160() As String
        Return "P_UpdateWarning"
    End Function
    Shared Function GetString161() As String
        Return "PictureBox2.Image"
    End Function
    Shared Function GetString162() As String
        Return "PictureBox2"
    End Function
    Shared Function GetString163() As String
        Return "B_VisitWebSite"
    End Function
    Shared Function GetString164() As String
        Return "A new version is available. Get it here."
    End Function
    Shared Function GetString165() As String
        Return "PB_DownloadThrobber"
    End Function
    Shared Function GetString166() As String
        Return "L_DownloadStatus"
    End Function
    Shared Function GetString167() As String
        Return "-"
    End Function
    Shared Function GetString168() As String
        Return "L_LastRefreshTime"
    End Function
    Shared Function GetString169() As String
        Return "-"
    End Function
    Shared Function GetString170() As String
        Return "Label8"
    End Function
    Shared Function GetString171() As String
        Return "Last refresh:"
    End Function
    Shared Function GetString172() As String
        Return "Label6"
    End Function
    Shared Function GetString173() As String
        Return "Download folder:"
    End Function
    Shared Function GetString174() As String
        Return "B_ViewErrors"
    End Function
    Shared Function GetString175() As String
        Return "View errors"
    End Function
    Shared Function GetString176() As String
        Return "P_Logs"
    End Function
    Shared Function GetString177() As String
        Return "Logs"
    End Function
    Shared Function GetString178() As String
        Return "L_ProgramStarted"
    End Function
    Shared Function GetString179() As String
        Return "-"
    End Function
    Shared Function GetString180() As String
        Return "Label2"
    End Function
    Shared Function GetString181() As String
        Return "Program started:"
    End Function
    Shared Function GetString182() As String
        Return "B_ReturnToProgramList"
    End Function
    Shared Function GetString183() As String
        Return "Return to program list"
    End Function
    Shared Function GetString184() As String
        Return "LV_Logs"
    End Function
    Shared Function GetString185() As String
        Return "Time"
    End Function
    Shared Function GetString186() As String
        Return "Details"
    End Function
    Shared Function GetString187() As String
        Return "P_About"
    End Function
    Shared Function GetString188() As String
        Return "About"
    End Function
    Shared Function GetString189() As String
        Return "TextBox1"
    End Function
    ''' <summary>
    ''' Another resource key of the form name.Property, in this case for a text box's Text.
    ''' </summary>
    Shared Function GetString190() As String
        Return "TextBox1.Text"
    End Function
    Shared Function GetString191() As String
        Return "Label3"
    End Function
    Shared Function GetString192() As String
        Return "About EvnoDex"
    End Function
    Shared Function GetString193() As String
        Return "PictureBox3"
    End Function
    Shared Function GetString194() As String
        Return "L_About_Copyright"
    End Function
    Shared Function GetString195() As String
        Return "Copyright"
    End Function
    Shared Function GetString196() As String
        Return "B_About_SupportSite"
    End Function
    ''' <summary>
    ''' This is only the initial text. The update-check test expects the service's reply to replace
    ''' this label's Text, along with the phone, email and web site labels.
    ''' </summary>
    Shared Function GetString197() As String
        Return "https://www.evnodex.com.au/support"
    End Function
    Shared Function GetString198() As String
        Return "B_About_Email"
    End Function
    Shared Function GetString199() As String
        Return "support@evnodex.com.au"
    End Function
    Shared Function GetString200() As String
        Return "Label17"
    End Function
    Shared Function GetString201() As String
        Return "Email:"
    End Function
    Shared Function GetString202() As String
        Return "B_About_WebSite"
    End Function
    Shared Function GetString203() As String
        Return "https://www.evnodex.com.au/"
    End Function
    Shared Function GetString204() As String
        Return "B_About_Phone"
    End Function
    Shared Function GetString205() As String
        Return "-"
    End Function
    Shared Function GetString206() As String
        Return "Label15"
    End Function
    Shared Function GetString207() As String
        Return "Support site:"
    End Function
    Shared Function GetString208() As String
        Return "Label14"
    End Function
    Shared Function GetString209() As String
        Return "Web site:"
    End Function
    Shared Function GetString210() As String
        Return "Label10"
    End Function
    Shared Function GetString211() As String
        Return "Phone:"
    End Function
    Shared Function GetString212() As String
        Return "Label5"
    End Function
    Shared Function GetString213() As String
        Return "For help with the EvnoDex Downloader, contact EvnoDex:"
    End Function
    Shared Function GetString214() As String
        Return "L_About_Version"
    End Function
    ''' <summary>
    ''' Initial text. After startup, the About tab test expects "Version " followed by the assembly
    ''' version on this label.
    ''' </summary>
    Shared Function GetString215() As String
        Return "Version"
    End Function
    Shared Function GetString216() As String
        Return "L_About_Title"
    End Function
    Shared Function GetString217() As String
        Return "Title"
    End Function
    Shared Function GetString218() As String
        Return "M_Menu"
    End Function
    Shared Function GetString219() As String
        Return "Menu"
    End Function
    Shared Function GetString220() As String
        Return "M_File"
    End Function
    ''' <summary>
    ''' In a WinForms menu, "&amp;" marks the next letter as the mnemonic, so F is underlined and
    ''' Alt+F opens the menu. A literal ampersand has to be written as "&amp;&amp;".
    ''' </summary>
    Shared Function GetString221() As String
        Return "&File"
    End Function
    Shared Function GetString222() As String
        Return "M_File_Exit"
    End Function
    ''' <summary>
    ''' Here the mnemonic is x, not E.
    ''' </summary>
    Shared Function GetString223() As String
        Return "E&xit"
    End Function
    Shared Function GetString224() As String
        Return "PB_Logo"
    End Function
    Shared Function GetString225() As String
        Return "Segoe UI Light"
    End Function
    Shared Function GetString226() As String
        Return "L_CurrentTime"
    End Function
    Shared Function GetString227() As String
        Return ""
    End Function
    Shared Function GetString228() As String
        Return "FlowLayoutPanel1"
    End Function
    Shared Function GetString229() As String
        Return "L_CurrentDate"
    End Function
    Shared Function GetString230() As String
        Return ""
    End Function
    Shared Function GetString231() As String
        Return "L_CurrentTimeZone"
    End Function
    Shared Function GetString232() As String
        Return ""
    End Function
    ''' <summary>
    ''' In WinForms resource keys, "$this" stands for the form itself, so this key names the form's
    ''' own Icon.
    ''' </summary>
    Shared Function GetString233() As String
        Return "$this.Icon"
    End Function
    Shared Function GetString234() As String
        Return "F_Main"
    End Function
    ''' <summary>
    ''' A four-part dotted string that System.Version.Parse accepts, with every part zero.
    ''' </summary>
    Shared Function GetString274() As String
        Return "0.0.0.0"
    End Function
    ''' <summary>
    ''' Has the same text as GetString34, as a separate entry.
    ''' </summary>
    Shared Function GetString278() As String
        Return "No programs were found."
    End Function
    Shared Function GetString279() As String
        Return "The program list could not be refreshed. The log tells why."
    End Function
End Class
End Namespace
