' Stand-in for "GTO WU.exe", the helper that sets the computer's wake timer on Windows; this
' machine has none. Like the helper it reads the wake date and time from daexch.txt beside itself
' and writes its answer back there: "imported" when the date and time parse and lie ahead, else
' an error message. No timer is set.
Imports System.IO

Module GtoWu

    Sub Main()
        ' The program starts it by a path with a backslash before its name, which Mono keeps as part of the name.
        Dim location As String = Reflection.Assembly.GetEntryAssembly().Location.Replace("\"c, Path.DirectorySeparatorChar)
        Dim file As String = Path.Combine(Path.GetDirectoryName(location), "daexch.txt")
        ' Mono's RichTextBox saves its plain text with a line break wherever the box wraps it.
        Dim text As String = IO.File.ReadAllText(file).Replace(vbCr, "").Replace(vbLf, "").Trim()
        Dim wake As Date
        Dim answer As String = "imported"
        If Not Date.TryParse(text, wake) Then
            answer = "Neplatne datum a cas probuzeni: " & text
        ElseIf wake <= Date.Now Then
            answer = "Datum a cas probuzeni jiz byl: " & text
        End If
        IO.File.WriteAllText(file, answer)
    End Sub

End Module
