' Stand-in for the game client (Wow.exe), which is not on this machine. It is built once with the
' file version "3, 3, 5, 12340" (WotLK) and once with "4, 0, 6, 13623" (Cataclysm). Started, it prints
' the first line of the realmlist.wtf it finds under Data beside it, and ends.
Imports System.IO

Module Wow
    Sub Main()
        ' The launcher names the program with Windows' "\", which Mono keeps in the path it started.
        Dim Beside As String = Path.GetDirectoryName(Reflection.Assembly.GetEntryAssembly().Location.Replace("\"c, Path.DirectorySeparatorChar))
        Dim Data As String = Path.Combine(Beside, "Data")
        If Not Directory.Exists(Data) Then Return
        For Each Realmlist As String In Directory.GetFiles(Data, "realmlist.wtf", SearchOption.AllDirectories)
            Console.WriteLine(File.ReadLines(Realmlist).FirstOrDefault())
            Return
        Next
    End Sub
End Module
