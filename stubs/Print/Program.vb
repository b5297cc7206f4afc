' Stands in for the Windows "print" command with which the program sends a label to the label
' printer: print "file" /D:device copies the file into the folder spool/<device> under the working
' directory (the program's folder), which plays the printer's queue.

Imports System.IO

Module Program

    Sub Main(ByVal args As String())
        Dim file As String = args(0).Replace("\"c, Path.DirectorySeparatorChar)
        Dim coda As String = Path.Combine("spool", args(1).Substring(3))
        Directory.CreateDirectory(coda)
        IO.File.Copy(file, Path.Combine(coda, Path.GetFileName(file)), True)
    End Sub

End Module
