''' <summary>
''' Starts the program from a settings text and checks that the window takes its position, topmost
''' flag and palette from it. It also checks that the header's secondary heading changes over time
''' and that lblProcento ends in a percent sign.
''' </summary>
Public Class StartTests

    <Fact>
    Public Sub StartsAndTakesItsSettings()
        ' Lines are joined with vbLf, so the settings text uses bare line feeds, not CRLF.
        Using app As New App("[General]" & vbLf & "LocX=40" & vbLf & "LocY=60" & vbLf & "OnTop=True" & vbLf & "GrStyle=2010 Black")
            Assert.Equal(New Point(40, 60), app.Get(Function() app.Form.Location))
            Assert.True(app.Get(Function() app.Form.TopMost))
            Assert.Equal(PaletteMode.Office2010Black, app.Get(Function() app.Form.KryptonPalette1.BasePaletteMode))
            ' The header clock ticks and the CPU figure beside it shows.
            Dim clock As String = app.Get(Function() app.Form.KryptonHeaderGroup1.ValuesSecondary.Heading)
            app.Until(Function() app.Form.KryptonHeaderGroup1.ValuesSecondary.Heading <> clock)
            Assert.EndsWith("%", app.Get(Function() app.Form.lblProcento.Text))
        End Using
    End Sub

End Class
