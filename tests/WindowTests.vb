''' <summary>
''' The window's settings on close and the activation check; without a key the program counts down
''' a minute before it may close.
''' </summary>
Public Class WindowTests

    ''' <summary>
    ''' Reads set.ini from the program's folder, as the program left it.
    ''' </summary>
    Private Shared Function Settings() As String
        Return File.ReadAllText(Path.Combine(App.Folder, "set.ini"))
    End Function

    <Fact>
    Public Sub WithoutAKeyClosingWaitsForTheCountdownThenThePositionIsSaved()
        Using app As New App()
            ' Waits until the not-activated caption button is showing before checking it.
            app.Until(Function() app.Form.HbtnNeaktivováno.Visible)
            Assert.True(app.Get(Function() app.Form.HbtnNeaktivováno.Visible AndAlso app.Form.panNeaktivováno.Visible AndAlso Not app.Form.HbtnAktivace.Visible))
            Assert.StartsWith("Neaktivováno, počkejte prosím...", app.Get(Function() app.Form.HbtnNeaktivováno.Text))
            ' Closing during the countdown only shows a message; the window must stay visible.
            app.Form.BeginInvoke(New MethodInvoker(AddressOf app.CaptionButton(app.Form, "✕").PerformClick))
            Assert.Equal("Program je neaktivován, počkejte prosím", app.Answer("OK"))
            Assert.True(app.Get(Function() app.Form.Visible))

            ' A longer limit than in the other waits, since this one waits out the countdown until
            ' the activation button replaces the not-activated one.
            app.Until(Function() app.Form.HbtnAktivace.Visible, 70)
            Assert.False(app.Get(Function() app.Form.HbtnNeaktivováno.Visible OrElse app.Form.panNeaktivováno.Visible))
            app.Form.BeginInvoke(New MethodInvoker(AddressOf app.CaptionButton(app.Form, "Aktivace").PerformClick))
            Dim dialog As ProgramForm = app.Dialog()
            ' The Aktivace button opens the options dialog at slot 3, as the menu command does.
            Assert.Equal(PaletteButtonSpecStyle.ArrowUp, app.Get(Function() dialog.hbtnSlot3.Type))
            Assert.True(app.Get(Function() dialog.gbOnlineAktivace.Enabled AndAlso dialog.gbOfflineAktivace.Enabled AndAlso Not dialog.lblAktivováno.Visible))
            app.CloseDialog(dialog)

            ' A new position, so LocX and LocY in the file can only come from this close.
            app.Do(Sub() app.Form.Location = New Point(70, 80))
            Dim size As Size = app.Get(Function() app.Form.Size)
            app.Form.BeginInvoke(New MethodInvoker(AddressOf app.CaptionButton(app.Form, "✕").PerformClick))
            ' Waits for the program to end before set.ini is read.
            app.Ended()
            ' Line feeds become bars, so the file must hold exactly the General section with
            ' position and size and no other keys.
            Assert.Equal("[General]|LocX=70|LocY=80|SizX=" & size.Width & "|SizY=" & size.Height, Settings().Trim().Replace(vbLf, "|"))
        End Using
    End Sub

    <Fact>
    Public Sub ARunningPlanAsksBeforeClosing()
        Using app As New App()
            ' Waits out the countdown first, so the close below is not refused for the missing
            ' key.
            app.Until(Function() app.Form.HbtnAktivace.Visible, 70)
            app.Click(app.Form.chbtnZpráva)
            app.Click(app.Form.rbCountDown)
            app.Do(Sub()
                       app.Form.tbUpř1.Text = "Ahoj"
                       app.Form.tbCdMin.Text = "5"
                   End Sub)
            app.Click(app.Form.btnStart)
            ' timPlán being enabled is taken as the sign that the plan is running.
            app.Until(Function() app.Form.timPlán.Enabled)
            app.Form.BeginInvoke(New MethodInvoker(AddressOf app.CaptionButton(app.Form, "✕").PerformClick))
            ' Answering Ne keeps the plan, so the window and its timer must both still be live.
            Assert.Equal("Ukončení programu zrušíte aktivní plán. Zrušit?", app.Answer("Ne"))
            Assert.True(app.Get(Function() app.Form.Visible AndAlso app.Form.timPlán.Enabled))
            app.Form.BeginInvoke(New MethodInvoker(AddressOf app.CaptionButton(app.Form, "✕").PerformClick))
            ' Ano confirms, so this time the program ends.
            app.Answer("Ano")
            app.Ended()
        End Using
    End Sub

End Class
