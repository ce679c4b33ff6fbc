' Stands in for the EMS converter, the ems.exe beside the program that cSyncEMS.SyncJobs runs (hidden,
' and waits for) before the Audatex, CCC, Mitchell sync: it reads the estimating systems' EMS export
' files and writes their quotes into the pp2_ems database (Jobs, Notes, TaskValues), which the sync then
' imports. PLAIN STAND-IN: the EMS files can't be had here, and the SQLite file pp2_ems.db beside
' BririFen.db stands for what the converter writes (README, "Estimating systems' databases"). It
' converts nothing: it finds that file through sql.xml beside it (its Address, a relative one lying
' beside the program) and says on its output which file the sync reads; a missing file is told on its
' error output (exit 1).

Friend Module Ems
    Function Main() As Integer
        Dim sAppPath As String = AppDomain.CurrentDomain.BaseDirectory
        Dim sFolder As String = XElement.Load(Path.Combine(sAppPath, "sql.xml")).Element("Address").Value
        Dim sFile As String = Path.GetFullPath(Path.Combine(sAppPath, sFolder, "pp2_ems.db"))
        If Not File.Exists(sFile) Then
            Console.Error.WriteLine("ems: no EMS files converted here, and " & sFile & " is missing")
            Return 1
        End If
        Console.WriteLine("ems: no EMS files converted here; the sync reads " & sFile)
        Return 0
    End Function
End Module
