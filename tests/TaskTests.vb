''' <summary>Saved tasks in Task.ini: save, load and delete, for each condition.</summary>
Public Class TaskTests

    ''' <summary>
    ''' Ticks the action and condition controls when they are given, then sets the fields and the
    ''' task name in one app.Do call. It presses KryptonButton2 and compares the message answered
    ''' with OK to expected. With Nothing for both controls the form stays as the last save left it,
    ''' which the two name checks rely on.
    ''' </summary>
    Private Shared Sub Save(ByVal app As App, ByVal name As String, ByVal expected As String, ByVal action As Control, ByVal condition As Control, ByVal fill As Action)
        If action IsNot Nothing Then app.Click(action)
        If condition IsNot Nothing Then app.Click(condition)
        app.Do(Sub()
                   fill()
                   app.Form.KryptonTextBox1.Text = name
               End Sub)
        app.Click(app.Form.KryptonButton2)
        Assert.Equal(expected, app.Answer("OK"))
    End Sub

    ''' <summary>
    ''' Selecting the name in cbUloženéÚlohy is taken as loading the task, since the test reads the
    ''' controls straight after with no other step.
    ''' </summary>
    Private Shared Sub Load(ByVal app As App, ByVal name As String)
        app.Do(Sub() app.Form.cbUloženéÚlohy.SelectedItem = name)
    End Sub

    <Fact>
    Public Sub TasksOfEachConditionAreSavedLoadedAndDeleted()
        ' Tomorrow's date in dd,MM,yyyy form; the same string is compared with tbDatumDatum after
        ' the Datum task is loaded.
        Dim tomorrow As String = Now.AddDays(1).ToString("dd,MM,yyyy")
        Using app As New App()
            ' Four tasks, one per condition radio button, each paired with a different action
            ' check button and filled through its own fields.
            Save(app, "Čas", "Úloha uložena", app.Form.chbtnZpráva, app.Form.rbTime, Sub()
                                                                                     app.Form.tbUpř1.Text = "Ahoj"
                                                                                     app.Form.tbČasČas.Text = "12:34:56"
                                                                                 End Sub)
            Save(app, "Datum", "Úloha uložena", app.Form.chbtnRestarovat, app.Form.rbDateAndTime, Sub()
                                                                                                 app.Form.tbDatumDatum.Text = tomorrow
                                                                                                 app.Form.tbDatumČas.Text = "08:00:00"
                                                                                             End Sub)
            Save(app, "Odpočet", "Úloha uložena", app.Form.chbtnOdhlásit, app.Form.rbCountDown, Sub()
                                                                                               app.Form.tbCdHour.Text = "0"
                                                                                               app.Form.tbCdMin.Text = "2"
                                                                                               app.Form.tbCdSec.Text = "5"
                                                                                           End Sub)
            Save(app, "CPU", "Úloha uložena", app.Form.chbtnVypnout, app.Form.rbCPU, Sub()
                                                                                    app.Form.tbCpuProc.Value = 40
                                                                                    app.Form.tbCpuSec.Value = 20
                                                                                End Sub)
            ' The name check: a name in use is refused, and so is none.
            Save(app, "Čas", "Úloha s tímto názvem již existuje. Zadejte jiný název nebo původní smažte", Nothing, Nothing, Sub() Return)
            ' Neither refused save adds an item, so the list below still holds exactly the four
            ' names.
            Save(app, "", "Nejprve zadejte název", Nothing, Nothing, Sub() Return)
            ' Sorting makes the combo box's own order irrelevant; the expected order has Č after C
            ' and before D, as in Czech culture sorting.
            Assert.Equal({"CPU", "Čas", "Datum", "Odpočet"}, app.Get(Function() app.Form.cbUloženéÚlohy.Items.Cast(Of String)().OrderBy(Function(n) n).ToArray()))

            ' Each load must restore both the action and the condition that task was saved with.
            Load(app, "Čas")
            Assert.True(app.Get(Function() app.Form.chbtnZpráva.Checked AndAlso app.Form.rbTime.Checked))
            Assert.Equal({"12:34:56", "Ahoj"}, app.Get(Function() {app.Form.tbČasČas.Text, app.Form.tbUpř1.Text}))
            Load(app, "Datum")
            ' Not chbtnZpráva checks that loading Datum clears the check button left on by Čas.
            Assert.True(app.Get(Function() app.Form.chbtnRestarovat.Checked AndAlso app.Form.rbDateAndTime.Checked AndAlso Not app.Form.chbtnZpráva.Checked))
            ' tbČasČas reads back as only spaces and separators, so loading a task of another
            ' condition empties the time field Čas had set.
            Assert.Equal({tomorrow, "08:00:00", "  :  :"}, app.Get(Function() {app.Form.tbDatumDatum.Text, app.Form.tbDatumČas.Text, app.Form.tbČasČas.Text}))
            Load(app, "Odpočet")
            Assert.True(app.Get(Function() app.Form.chbtnOdhlásit.Checked AndAlso app.Form.rbCountDown.Checked))
            ' Trim drops any padding the count-down fields show, so only the digits are compared.
            Assert.Equal({"0", "2", "5"}, app.Get(Function() {app.Form.tbCdHour.Text.Trim(), app.Form.tbCdMin.Text.Trim(), app.Form.tbCdSec.Text.Trim()}))
            Load(app, "CPU")
            Assert.True(app.Get(Function() app.Form.chbtnVypnout.Checked AndAlso app.Form.rbCPU.Checked))
            ' The D suffix makes the expected array Decimal, matching the Value of these two
            ' fields.
            Assert.Equal({40D, 20D}, app.Get(Function() {app.Form.tbCpuProc.Value, app.Form.tbCpuSec.Value}))

            ' CPU is the selected task after the last Load, so its section must be gone from
            ' Task.ini and three items remain.
            app.Click(app.Form.KryptonButton3)
            Assert.Equal("Smazáno", app.Answer("OK"))
            Assert.Equal(3, app.Get(Function() app.Form.cbUloženéÚlohy.Items.Count))
            Assert.DoesNotContain("[CPU]", File.ReadAllText(Path.Combine(App.Folder, "Task.ini")))
            ' A second press after the delete gets the message asking to select a task first.
            app.Click(app.Form.KryptonButton3)
            Assert.Equal("Nejprve vyberte úlohu na smazání", app.Answer("OK"))
        End Using
    End Sub

End Class
