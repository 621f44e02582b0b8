' Stand-in for "GTO WU.exe", the helper that sets the computer's wake timer on Windows; this
' machine has none. Like the helper it reads the wake date and time from daexch.txt beside itself
' and writes its answer back there: "imported" when the date and time parse and lie ahead, else
' an error message. No timer is set.
Imports System.IO

Module GtoWu

    Sub Main()
        Dim file As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "daexch.txt")
        Dim text As String = IO.File.ReadAllText(file).Trim()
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
