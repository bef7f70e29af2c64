Imports System.IO
Imports System.Runtime.ExceptionServices
Imports System.Threading
Imports ICSharpCode.SharpZipLib.Zip.Compression.Streams
Imports Xunit

''' <summary>
''' Drives the real DemoTeams form as the program shows it, on a thread of its own. The open-file
''' dialog and the message boxes are answered from the test while they are up.
''' </summary>
Public Class DemoTeamsTests

    Private Shared ReadOnly Bases As Integer() = {269352, 233264, 430360, 308216}
    Private Shared ReadOnly Names As String() = {"England", "Man Utd", "Italy", "Brazil"}
    Private Shared ReadOnly Shorts As String() = {"ENG", "MUN", "ITA", "BRA"}
    Private Shared ReadOnly TempFolder As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Temp")

    ' Mono 6.8 can abort at exit while the runner's last thread-pool worker makes its first
    ' Task.Delay; one delay made here, while the tests run, sets that up beforehand.
    Shared Sub New()
        Task.Delay(1).Wait()
    End Sub

    <Fact>
    Public Sub StartDisablesEditingUntilAFileIsOpened()
        WithForm(Sub(form)
                     Assert.False(Item(form, "SaveToolStripMenuItem").Enabled)
                     For Each name As String In {"listBoxTeams", "TextBoxTeams", "TextBoxShort", "ButtonOK", "CheckBoxAllSprachen"}
                         Assert.False(Find(form, name).Enabled, name)
                     Next
                 End Sub)
    End Sub

    <Fact>
    Public Sub CreditsShowsItsMessage()
        WithForm(Sub(form)
                     Dim button As Button = Find(form, "Button1")
                     Assert.Equal("Done...", ClickAnswering(AddressOf button.PerformClick, AddressOf Acknowledge))
                 End Sub)
    End Sub

    <Fact>
    Public Sub CloseEndsTheProgram()
        ' Run as the program runs, so that the message loop which Application.Exit ends is this
        ' thread's own and no other test's.
        Dim timedOut As Boolean = False
        OnThread(Sub()
                     Dim form As New Global.DemoTeams.DemoTeams()
                     Dim guard As New System.Windows.Forms.Timer() With {.Interval = 10000}
                     AddHandler guard.Tick, Sub()
                                                timedOut = True
                                                form.Close()
                                            End Sub
                     AddHandler form.Shown, Sub()
                                                guard.Start()
                                                Item(form, "CloseToolStripMenuItem").PerformClick()
                                            End Sub
                     Application.Run(form)
                     guard.Dispose()
                     Assert.True(form.IsDisposed)
                 End Sub)
        Assert.False(timedOut)
    End Sub

    <Fact>
    Public Sub OpenListsTheFourTeamsAndCancelChangesNothing()
        Dim file As String = MakeFile()
        WithForm(Sub(form)
                     Dim list As ListBox = Find(form, "listBoxTeams")

                     Assert.Equal("Datei Öffnen", ClickAnswering(AddressOf Item(form, "OpenToolStripMenuItem").PerformClick, AddressOf Cancel))
                     Assert.Equal(0, list.Items.Count)
                     Assert.False(list.Enabled)

                     Open(form, file)
                     Assert.Equal(Names, Listed(list))
                     Assert.Equal(0, list.SelectedIndex)
                     Assert.Equal("England", Find(form, "TextBoxTeams").Text.TrimEnd(ChrW(0)))
                     Assert.Equal("ENG", Find(form, "TextBoxShort").Text)
                     Assert.True(Item(form, "SaveToolStripMenuItem").Enabled)
                     For Each name As String In {"listBoxTeams", "TextBoxTeams", "TextBoxShort", "ButtonOK"}
                         Assert.True(Find(form, name).Enabled, name)
                     Next
                 End Sub)
    End Sub

    <Fact>
    Public Sub SelectShowsTheTeamsNameAndShortName()
        Dim file As String = MakeFile()
        WithForm(Sub(form)
                     Open(form, file)
                     For team As Integer = 3 To 0 Step -1
                         CType(Find(form, "listBoxTeams"), ListBox).SelectedIndex = team
                         Assert.Equal(Names(team), Find(form, "TextBoxTeams").Text.TrimEnd(ChrW(0)))
                         Assert.Equal(Shorts(team), Find(form, "TextBoxShort").Text)
                     Next
                 End Sub)
    End Sub

    <Fact>
    Public Sub AcceptWritesTheSelectedTeamsSlotsAndShortNameOnly()
        Dim file As String = MakeFile()
        Dim unpacked As String = Path.Combine(TempFolder, "unnamed_32.bin.unzlib")
        ' Each new name is shorter than the old one, so what is not cleared shows.
        Dim newNames As String() = {"Wales", "Spain", "Peru", "Chile"}
        Dim newShorts As String() = {"WAL", "ESP", "PER", "CHI"}
        Dim expected As Byte() = Original()
        WithForm(Sub(form)
                     Open(form, file)
                     Dim list As ListBox = Find(form, "listBoxTeams")
                     Dim ok As Button = Find(form, "ButtonOK")

                     For team As Integer = 0 To 3
                         Accept(form, team, newNames(team), newShorts(team))
                         Edit(expected, team, newNames(team), newShorts(team))
                         Assert.Equal(expected, System.IO.File.ReadAllBytes(unpacked))
                     Next
                     Assert.Equal(newNames, Listed(list))

                     ' The list is read back after an accept, so no team is selected any more.
                     Assert.Equal(-1, list.SelectedIndex)
                     Find(form, "TextBoxTeams").Text = "Japan"
                     Find(form, "TextBoxShort").Text = "JPN"
                     Assert.Equal("Done...", ClickAnswering(AddressOf ok.PerformClick, AddressOf Acknowledge))
                     Assert.Equal(expected, System.IO.File.ReadAllBytes(unpacked))
                 End Sub)
    End Sub

    <Fact>
    Public Sub SaveReplacesTheOpenedFileAndEmptiesTemp()
        Dim file As String = MakeFile()
        WithForm(Sub(form)
                     Open(form, file)
                     Accept(form, 3, "Argentina", "ARG")
                     Assert.Equal("Done...", ClickAnswering(AddressOf Item(form, "SaveToolStripMenuItem").PerformClick, AddressOf Acknowledge))

                     ' No unpacked copy is left, so nothing may reach for it until the next open.
                     Assert.False(Item(form, "SaveToolStripMenuItem").Enabled)
                     For Each name As String In {"listBoxTeams", "TextBoxTeams", "TextBoxShort", "ButtonOK"}
                         Assert.False(Find(form, name).Enabled, name)
                     Next
                 End Sub)
        Dim expected As Byte() = Original()
        Edit(expected, 3, "Argentina", "ARG")
        Assert.Equal(expected, Unpack(System.IO.File.ReadAllBytes(file)))
        Assert.Empty(Directory.GetFiles(TempFolder, "unnamed_32.bin*"))
    End Sub

    <Fact>
    Public Sub Button2WritesTheListToDateiTxt()
        Dim file As String = MakeFile()
        WithForm(Sub(form)
                     Open(form, file)
                     CType(Find(form, "Button2"), Button).PerformClick()
                     Dim lines As String() = System.IO.File.ReadAllLines("Z:\Datei.txt")
                     Assert.Equal(Listed(CType(Find(form, "listBoxTeams"), ListBox)), lines.Select(Function(line) line.TrimEnd(ChrW(0))).ToArray())
                 End Sub)
    End Sub

    ' A data file with the four teams: each name, padded with zeros to 32 bytes, in all 19 slots,
    ' so that slots left alone can be told apart, and the short name at base + 1368. The bytes
    ' around them are not zero, so that a clear in the wrong place shows.
    Private Shared Function Original() As Byte()
        Dim data As Byte() = Enumerable.Repeat(CByte(46), 440000).ToArray()
        For team As Integer = 0 To 3
            For slot As Integer = 0 To 18
                Array.Clear(data, Bases(team) + slot * 72, 32)
                Text.Encoding.UTF8.GetBytes(Names(team)).CopyTo(data, Bases(team) + slot * 72)
            Next
            Text.Encoding.UTF8.GetBytes(Shorts(team)).CopyTo(data, Bases(team) + 1368)
        Next
        Return data
    End Function

    ' Renames one team as the form should: the first 26 bytes of slots 0-4, 6-11 and 14-18
    ' cleared and the name written there, and the short name at base + 1368.
    Private Shared Sub Edit(data As Byte(), team As Integer, name As String, shortName As String)
        For Each slot As Integer In {0, 1, 2, 3, 4, 6, 7, 8, 9, 10, 11, 14, 15, 16, 17, 18}
            Array.Clear(data, Bases(team) + slot * 72, 26)
            Text.Encoding.UTF8.GetBytes(name).CopyTo(data, Bases(team) + slot * 72)
        Next
        Text.Encoding.UTF8.GetBytes(shortName).CopyTo(data, Bases(team) + 1368)
    End Sub

    ' Writes the packed file into the tests' folder, which becomes the current directory.
    Private Shared Function MakeFile() As String
        Dim folder As String = Path.Combine(Path.GetTempPath(), "DemoTeamsTests")
        Directory.CreateDirectory(folder)
        Environment.CurrentDirectory = folder
        Dim file As String = Path.Combine(folder, "unnamed_32.bin")
        Using output As New DeflaterOutputStream(System.IO.File.Create(file))
            output.Write(Original(), 0, 440000)
        End Using
        Return file
    End Function

    Private Shared Function Unpack(packed As Byte()) As Byte()
        Using input As New InflaterInputStream(New MemoryStream(packed)), output As New MemoryStream()
            input.CopyTo(output)
            Return output.ToArray()
        End Using
    End Function

    Private Shared Sub Open(form As Form, file As String)
        Assert.Equal("Datei Öffnen", ClickAnswering(AddressOf Item(form, "OpenToolStripMenuItem").PerformClick, Sub(dialog) Choose(dialog, file)))
    End Sub

    Private Shared Sub Accept(form As Form, team As Integer, name As String, shortName As String)
        CType(Find(form, "listBoxTeams"), ListBox).SelectedIndex = team
        Find(form, "TextBoxTeams").Text = name
        Find(form, "TextBoxShort").Text = shortName
        Assert.Equal("Done...", ClickAnswering(AddressOf CType(Find(form, "ButtonOK"), Button).PerformClick, AddressOf Acknowledge))
    End Sub

    Private Shared Function Listed(list As ListBox) As String()
        Return list.Items.Cast(Of Object)().Select(Function(entry) entry.ToString().TrimEnd(ChrW(0))).ToArray()
    End Function

    ' Clicks, and answers the modal dialog that the click opens. Returns the dialog's caption, or
    ' Nothing when no dialog came up.
    Private Shared Function ClickAnswering(click As Action, answer As Action(Of Form)) As String
        Dim caption As String = Nothing
        Dim timer As New System.Windows.Forms.Timer() With {.Interval = 100}
        AddHandler timer.Tick, Sub()
                                   Dim dialog As Form = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(f) f.Modal)
                                   If dialog Is Nothing Then Return
                                   timer.Stop()
                                   caption = dialog.Text
                                   answer(dialog)
                               End Sub
        timer.Start()
        click()
        timer.Dispose()
        Return caption
    End Function

    Private Shared Sub Acknowledge(box As Form)
        box.DialogResult = DialogResult.OK
    End Sub

    Private Shared Sub Cancel(dialog As Form)
        AwaitListing(dialog)
        dialog.DialogResult = DialogResult.Cancel
    End Sub

    ' Types the path into the dialog's file name box and presses Open.
    Private Shared Sub Choose(dialog As Form, file As String)
        AwaitListing(dialog)
        Dim controls As Control() = dialog.Controls.Cast(Of Control)().ToArray()
        controls.OfType(Of ComboBox)().First(Function(box) box.GetType() Is GetType(ComboBox) AndAlso box.DropDownStyle = ComboBoxStyle.DropDown).Text = file
        controls.OfType(Of Button)().First(Function(button) button.Text = "Open").PerformClick()
    End Sub

    ' The open-file dialog lists its folder, the tests' folder, on a thread of its own, which fails
    ' when it finds the dialog gone; so the dialog is answered once the list is in, as by a user.
    Private Shared Sub AwaitListing(dialog As Form)
        Dim view As ListView = dialog.Controls.OfType(Of ListView)().Single()
        Dim giveUp As DateTime = DateTime.Now.AddSeconds(10)
        While view.Items.Count = 0 AndAlso DateTime.Now < giveUp
            Application.DoEvents()
        End While
    End Sub

    Private Shared Function Find(form As Form, name As String) As Control
        Return form.Controls.Find(name, True).Single()
    End Function

    ' An item of the form's "Menu".
    Private Shared Function Item(form As Form, name As String) As ToolStripItem
        Return CType(form.MainMenuStrip.Items("MenuToolStripMenuItem"), ToolStripMenuItem).DropDownItems(name)
    End Function

    Private Shared Sub WithForm(steps As Action(Of Form))
        OnThread(Sub()
                     Using form As New Global.DemoTeams.DemoTeams()
                         form.Show()
                         steps(form)
                     End Using
                 End Sub)
    End Sub

    ' Windows Forms wants a single-threaded apartment; a failure on that thread, or a dialog left
    ' unanswered for a minute, fails the test.
    Private Shared Sub OnThread(steps As Action)
        Dim failure As ExceptionDispatchInfo = Nothing
        Dim thread As New Thread(Sub()
                                     Try
                                         steps()
                                     Catch ex As Exception
                                         failure = ExceptionDispatchInfo.Capture(ex)
                                     End Try
                                 End Sub)
        thread.SetApartmentState(ApartmentState.STA)
        thread.IsBackground = True
        thread.Start()
        Assert.True(thread.Join(TimeSpan.FromMinutes(1)), "The form's thread did not finish.")
        If failure IsNot Nothing Then failure.Throw()
    End Sub

End Class
