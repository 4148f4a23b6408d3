' Stand-in for the programs FamilyBook starts and this source doesn't hold: its helper programs
' (FamilyBookBackup, FamilyBookSendMail, FamilyBookCalendar, FamilyBookLicence, FamilyBookProHelp,
' the "My Family" apps in FBFiles\OldFiles, the viewer and its setup) and Windows' explorer.exe and
' rundll32. The build copies it under each of those names. It does none of their work: it adds the
' name it was started under and its arguments as one line to started.txt beside itself, and ends.
Module Launcher
    Sub Main()
        Dim self As String = System.Reflection.Assembly.GetEntryAssembly().Location
        System.IO.File.AppendAllText(System.IO.Path.Combine(System.IO.Path.GetDirectoryName(self), "started.txt"),
            System.IO.Path.GetFileName(self) & " " & Command() & vbLf)
    End Sub
End Module
