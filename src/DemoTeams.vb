' Edits the long and short names of four teams inside a zlib-packed binary file. Open copies the
' chosen file into a Temp folder under the program directory, has zlibtool.exe unpack it to
' unnamed_32.bin.unzlib, and lists each team's name read from a fixed offset. Selecting a team
' shows its three-character short name. ButtonOK writes the edited names into that unpacked copy,
' and Save repacks it and puts it back at the path held in textBoxPfad. All handlers share the
' Temp file names and that path, so Open must run before any edit or save, and the controls Load
' disables at start keep that order.
Imports System.IO

Public Class DemoTeams
    Private Pfad As String
    Private Declare Sub Sleep Lib "kernel32" (ByVal dwMilliseconds As Long)
    Public SinglePlayer() As Byte
    Public SinglePlayer2() As Byte
    Public playerArray2() As Byte
    Public playerArray() As Byte
    Public playerArray1() As Byte
    Public Verein() As Byte
    Public Shared kompletniOF As Byte()
    Public Shared kompletniOF1 As Byte()

    Private _ListOfPlayers As New List(Of ListOfPlayers)
    ''' <summary>
    ''' Starts a new editing session: it removes any earlier temp copy, then copies and unpacks the
    ''' chosen file and reads the four names. Cancelling the dialog leaves everything as it was.
    ''' </summary>
    Private Sub OpenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpenToolStripMenuItem.Click

        Dim open As New OpenFileDialog()
        ' The filter and default name accept only a file called unnamed_32.bin, the name from
        ' which the Temp copy and the tool's output names are built.
        open.Filter = "Bin-File (unnamed_32.bin)|unnamed_32.bin"
        open.FileName = "unnamed_32.bin"
        open.Title = "Datei Öffnen"

        If open.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Me.textBoxPfad.Text = open.FileName

            ' CopyFile below does not overwrite, so an old temp copy from an earlier session must
            ' be removed first. The unpacked file is removed only inside this branch, when the
            ' packed copy was also present; after a Save, both are already gone and neither delete
            ' runs.
            If My.Computer.FileSystem.FileExists(Application.StartupPath & "/Temp/unnamed_32.bin") Then

                My.Computer.FileSystem.DeleteFile(Application.StartupPath & "/Temp/unnamed_32.bin")

                If My.Computer.FileSystem.FileExists(Application.StartupPath & "/Temp/unnamed_32.bin.unzlib") Then

                    My.Computer.FileSystem.DeleteFile(Application.StartupPath & "/Temp/unnamed_32.bin.unzlib")

                    End If

                End If

            My.Computer.FileSystem.CopyFile(Me.textBoxPfad.Text, Application.StartupPath & "/Temp/unnamed_32.bin")

        ' Runs the tool with -d in the Temp folder and blocks until it exits, so the unpacked file
        ' is complete before it is read below. If the tool writes no .unzlib file, the File.Open
        ' below throws FileNotFoundException.
        Dim aProcess As New System.Diagnostics.Process()
        aProcess.StartInfo.WorkingDirectory = Application.StartupPath & "/Temp/"
        aProcess.StartInfo.FileName = Application.StartupPath & "/Temp/zlibtool.exe"
        aProcess.StartInfo.Arguments = "unnamed_32.bin -d"
        aProcess.StartInfo.WindowStyle = ProcessWindowStyle.Normal
        aProcess.Start()
        aProcess.WaitForExit()
        aProcess.Close()

        ' Emptied first so that a second Open shows four entries, not eight.
        listBoxTeams.Items.Clear()

        ' File.Open with only a mode opens the file read-write with no sharing, so this reader
        ' must be closed before anything else opens the same file.
        Dim bReader As New BinaryReader(File.Open(Application.StartupPath & "/Temp/unnamed_32.bin.unzlib", FileMode.Open))

       
        '**************************
        'Zu liest um zu sehen ob das Eingelesene 
        'mit dem gesuchten Werten übereinstimmt 
        '(Stelle + Länge + Wert)
        '**************************

            'READ READ READ READ English,   `marks Man.Utd
        ' Reads 32 characters with the default UTF-8 decoding. Zero bytes come back as zero
        ' characters and stay part of the list entry.
        bReader.BaseStream.Position = 269352
            listBoxTeams.Items.Add(New String(bReader.ReadChars(32)))

            'READ READ READ READ Man.Utd,   `marks Italien
        bReader.BaseStream.Position = 233264
            ' List positions 0 to 3 follow this read order, and the other handlers use the same
            ' mapping. For example, index 1 is the block at 233264, and its short name lies 1368
            ' bytes further on, at 234632.
            listBoxTeams.Items.Add(New String(bReader.ReadChars(32)))

            'READ READ READ READ Italien,   `marks Brasilien
        bReader.BaseStream.Position = 430360
            listBoxTeams.Items.Add(New String(bReader.ReadChars(32)))

            'READ READ READ READ Brasilien,   `marks English
        bReader.BaseStream.Position = 308216
            listBoxTeams.Items.Add(New String(bReader.ReadChars(32)))


            ' Enables the editing controls that Load disabled. The language check box is only
            ' ticked here; its Enabled state stays as Load set it.
            SaveToolStripMenuItem.Enabled = True
            listBoxTeams.Enabled = True
            TextBoxTeams.Enabled = True
            CheckBoxAllSprachen.Checked = True
            ButtonOK.Enabled = True
            TextBoxShort.Enabled = True

            ' The reader is closed before SelectedIndex is set. Setting it raises
            ' SelectedIndexChanged, which opens the same unpacked file again and would fail while
            ' this reader still holds it.
            bReader.Close()
            listBoxTeams.SelectedIndex = 0

        End If

    End Sub

    ''' <summary>
    ''' Shows the chosen team's name and reads its short name from the unpacked copy. Each short
    ''' name sits 1368 bytes after the team's name offset, e.g. 269352 + 1368 = 270720 for index 0.
    ''' For an index outside 0 to 3, such as -1 when nothing is selected, no branch runs and the
    ''' short-name box keeps its old text.
    ''' </summary>
    Private Sub listBoxTeams_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles listBoxTeams.SelectedIndexChanged

        ' SelectedItem is the 32-character string read at Open, zero characters included, so the
        ' text box gets the same padded value.
        Me.TextBoxTeams.Text = listBoxTeams.SelectedItem

        Dim bReader As New BinaryReader(File.Open(Application.StartupPath & "/Temp/unnamed_32.bin.unzlib", FileMode.Open))

        If listBoxTeams.SelectedIndex = 0 Then

            bReader.BaseStream.Position = 270720
            ' Reads three characters with the reader's default UTF-8 decoding. A shorter short
            ' name comes back with zero characters after it, matching the zero padding that
            ' ButtonOK writes.
            Me.TextBoxShort.Text = New String(bReader.ReadChars(3))

        End If

        If listBoxTeams.SelectedIndex = 1 Then

            bReader.BaseStream.Position = 234632
            Me.TextBoxShort.Text = New String(bReader.ReadChars(3))

        End If

        If listBoxTeams.SelectedIndex = 2 Then

            bReader.BaseStream.Position = 431728
            Me.TextBoxShort.Text = New String(bReader.ReadChars(3))

        End If

        If listBoxTeams.SelectedIndex = 3 Then

            bReader.BaseStream.Position = 309584
            Me.TextBoxShort.Text = New String(bReader.ReadChars(3))

        End If

        bReader.Close()
    End Sub
    ''' <summary>
    ''' Repacks the edited copy and replaces the user's file. Without -d the tool writes
    ''' unnamed_32.bin.unzlib.zlib. Afterwards no unpacked copy is left, so the editing controls are
    ''' disabled as at start until the file is opened again.
    ''' </summary>
    Private Sub SaveToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveToolStripMenuItem.Click

        ' Packs unnamed_32.bin.unzlib without -d and waits for the tool to exit, so the packed
        ' output exists before the files are moved below.
        Dim aProcess As New System.Diagnostics.Process()
        aProcess.StartInfo.WorkingDirectory = Application.StartupPath & "/Temp/"
        aProcess.StartInfo.FileName = Application.StartupPath & "/Temp/zlibtool.exe"
        aProcess.StartInfo.Arguments = "unnamed_32.bin.unzlib"
        aProcess.StartInfo.WindowStyle = ProcessWindowStyle.Normal
        aProcess.Start()
        aProcess.WaitForExit()
        aProcess.Close()

        ' The temp copy made at Open must be removed first, because RenameFile fails when a file
        ' with the new name already exists in the folder.
        My.Computer.FileSystem.DeleteFile(Application.StartupPath & "/Temp/unnamed_32.bin")

        My.Computer.FileSystem.DeleteFile(Application.StartupPath & "/Temp/unnamed_32.bin.unzlib")

        ' RenameFile takes only the new name, so the packed file stays in Temp, now called
        ' unnamed_32.bin.
        My.Computer.FileSystem.RenameFile(Application.StartupPath & "/Temp/unnamed_32.bin.unzlib.zlib", "unnamed_32.bin")

        ' MoveFile without overwrite fails when the destination exists, so the user's file is
        ' deleted first. From here until the move completes, the only copy is the one in Temp.
        My.Computer.FileSystem.DeleteFile(Me.textBoxPfad.Text)

        My.Computer.FileSystem.MoveFile(Application.StartupPath & "/Temp/unnamed_32.bin", Me.textBoxPfad.Text)

        ' Calls the Load handler directly to return the controls to their disabled start state;
        ' that handler only sets Enabled flags.
        DemoTeams_Load(sender, e)

        MessageBox.Show("Teams saved ...", "Done...", MessageBoxButtons.OK)

    End Sub

    Private Sub CloseToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CloseToolStripMenuItem.Click
        Application.Exit()
    End Sub
    ''' <summary>
    ''' Opens the forum address with the shell's default handler, normally the web browser; the next
    ''' two handlers do the same for their own addresses.
    ''' </summary>
    Private Sub PesonlinedeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PesonlinedeToolStripMenuItem.Click
        System.Diagnostics.Process.Start("http://www.pes-online.de/board/")
    End Sub

    Private Sub PescornernetToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PescornernetToolStripMenuItem.Click
        System.Diagnostics.Process.Start("http://pescorner.net")
    End Sub

    Private Sub ModdingwaycomToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ModdingwaycomToolStripMenuItem.Click
        System.Diagnostics.Process.Start("http://www.moddingway.com")
    End Sub
    ''' <summary>
    ''' Opens docs/Readme.txt under the program folder with whatever program the shell associates
    ''' with .txt files.
    ''' </summary>
    Private Sub ReadmeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReadmeToolStripMenuItem.Click
        System.Diagnostics.Process.Start(Application.StartupPath & "/docs/Readme.txt")
    End Sub

    ''' <summary>
    ''' Shows a fixed credits message and reads or changes nothing.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        MessageBox.Show("Credits goes to: UserA, UserB, UserC, UserD, UserE, PSO & Pescorner & Moddingway Team", "Done...", MessageBoxButtons.OK)

    End Sub

    ''' <summary>
    ''' Disables the editing controls so that nothing reads or writes the Temp files before Open has
    ''' created them. Save calls this handler again to return to the same state.
    ''' </summary>
    Private Sub DemoTeams_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        SaveToolStripMenuItem.Enabled = False
        listBoxTeams.Enabled = False
        TextBoxTeams.Enabled = False
        CheckBoxAllSprachen.Enabled = False
        ButtonOK.Enabled = False
        TextBoxShort.Enabled = False

    End Sub

    ''' <summary>
    ''' Writes each list entry as one line, replacing the file if it exists. Where Z:\ can't be
    ''' written, for example on a machine without that drive, a message says why.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click

        Try
            Using streamWriter As New StreamWriter("Z:\Datei.txt", False)

                ' Each entry is written with ToString, which for these items is the 32 characters
                ' read from the file. Lines can therefore carry trailing zero characters.
                For i As Integer = 0 To Me.listBoxTeams.Items.Count - 1
                    streamWriter.WriteLine(Me.listBoxTeams.Items(i).ToString())

                Next
                streamWriter.Close()

            End Using
        Catch ex As IOException
            MessageBox.Show(ex.Message, "Error...", MessageBoxButtons.OK)
        End Try

    End Sub


    ''' <summary>
    ''' Writes the edited long name and short name for the selected team into the unpacked copy,
    ''' then reloads the list. For each team, the long name goes into 16 records of 72 bytes, in
    ''' three runs from the team's base offset: 5 records at +0, 6 at +432 and 5 at +1008. The short
    ''' name follows at +1368. For index 0 those offsets are 269352, 269784, 270360 and 270720. The
    ''' change reaches the user's file only after Save.
    ''' </summary>
    Private Sub ButtonOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonOK.Click

        ' FileMode.Open requires the unpacked file from Open to exist. The writer uses the default
        ' UTF-8 encoding, so each Char of the name takes one byte if it is ASCII and two or three
        ' bytes otherwise.
        Dim bWriter As New BinaryWriter(File.Open(Application.StartupPath & "/Temp/unnamed_32.bin.unzlib", FileMode.Open))

        '************************
        '3. Team Name Change
        '************************


        If listBoxTeams.SelectedIndex = 0 Then

            '********************
            '1. Column too short not important
            '********************

            Dim d As Integer = 0

            ' Loop through array.
            For Each number As Integer In {0, 1, 2, 3, 4}

                'Name1
                bWriter.BaseStream.Position = (269352 + (d * 72))

                Dim i As Integer = 0

                ' Thirteen two-byte zeros clear the first 26 bytes of the record, so an old name
                ' that fit in that span leaves no tail behind a shorter new one.
                For Each line As Integer In {0, 1, 2, 3, 4, 5, 6, 7, 8, 9, 10, 11, 12}
                    bWriter.Write(CType(0, Short))
                    i += 1

                Next
                d += 1
            Next

            ' The second pass seeks to each record start again, because the clearing pass left the
            ' stream 26 bytes into the last record.
            Dim u As Integer = 0

            ' Loop through array.
            For Each number As Integer In {0, 1, 2, 3, 4}

                'Name1
                bWriter.BaseStream.Position = (269352 + (u * 72))

                ' The new name is written over the cleared start of the same record. A name whose
                ' encoded form is longer than 26 bytes runs past the zeroed span into the rest of
                ' the record, and past 72 bytes into the next record.
                For x As Integer = 0 To Me.TextBoxTeams.Text.Length - 1
                    bWriter.Write(Me.TextBoxTeams.Text.Chars(x))

                Next
                u += 1
            Next
            '********************
            '2. Column too short not important
            '********************


            Dim k As Integer = 0

            ' Loop through array.
            For Each number As Integer In {0, 1, 2, 3, 4, 5}

                'Name1
                bWriter.BaseStream.Position = (269784 + (k * 72))

                ' The second run starts 432 bytes (six records) after the base and covers six
                ' records. It ends at base + 432 + 6 × 72 = base + 864, leaving one untouched
                ' record between the first and second runs.
                Dim i As Integer = 0

                For Each line As Integer In {0, 1, 2, 3, 4, 5, 6, 7, 8, 9, 10, 11, 12}
                    bWriter.Write(CType(0, Short))
                    i += 1

                Next
                k += 1
            Next

            Dim y As Integer = 0

            ' Loop through array.
            For Each number As Integer In {0, 1, 2, 3, 4, 5}

                'Name2
                bWriter.BaseStream.Position = (269784 + (y * 72))

                For x As Integer = 0 To Me.TextBoxTeams.Text.Length - 1
                    bWriter.Write(Me.TextBoxTeams.Text.Chars(x))

                Next
                y += 1
            Next
            '********************
            '3. Column too short not important
            '********************


            Dim f As Integer = 0

            ' Loop through array.
            For Each number As Integer In {0, 1, 2, 3, 4}

                'Name1
                bWriter.BaseStream.Position = (270360 + (f * 72))

                ' The third run starts at base + 1008 and covers five records. It ends at base +
                ' 1008 + 360 = base + 1368, exactly where the short name begins.
                Dim i As Integer = 0

                For Each line As Integer In {0, 1, 2, 3, 4, 5, 6, 7, 8, 9, 10, 11, 12}
                    bWriter.Write(CType(0, Short))
                    i += 1

                Next
                f += 1
            Next

            Dim v As Integer = 0

            ' Loop through array.
            For Each number As Integer In {0, 1, 2, 3, 4}

                'Name1
                bWriter.BaseStream.Position = (270360 + (v * 72))

                For x As Integer = 0 To Me.TextBoxTeams.Text.Length - 1
                    bWriter.Write(Me.TextBoxTeams.Text.Chars(x))

                Next
                v += 1
            Next
            '********************
            '4. Short Team Name
            '********************
            'ShortName
            bWriter.BaseStream.Position = 270720
            ' Always three characters, so nothing of the old short name stays and nothing after it
            ' is overwritten: a shorter one is padded with zeros, and a longer one is cut.
            For x As Integer = 0 To 2
                bWriter.Write(Me.TextBoxShort.Text.PadRight(3, ChrW(0)).Chars(x))
            Next
            '********************

        End If

        ' Same steps as index 0, with base 233264: the runs start at 233264, 233696 and 234272,
        ' and the short name is at 234632.
        If listBoxTeams.SelectedIndex = 1 Then

            '********************
            '1. Column too short not important
            '********************

            Dim d As Integer = 0

            ' Loop through array.
            For Each number As Integer In {0, 1, 2, 3, 4}

                'Name1
                bWriter.BaseStream.Position = (233264 + (d * 72))

                Dim i As Integer = 0

                For Each line As Integer In {0, 1, 2, 3, 4, 5, 6, 7, 8, 9, 10, 11, 12}
                    bWriter.Write(CType(0, Short))
                    i += 1

                Next
                d += 1
            Next

            Dim u As Integer = 0

            ' Loop through array.
            For Each number As Integer In {0, 1, 2, 3, 4}

                'Name1
                bWriter.BaseStream.Position = (233264 + (u * 72))

                For x As Integer = 0 To Me.TextBoxTeams.Text.Length - 1
                    bWriter.Write(Me.TextBoxTeams.Text.Chars(x))

                Next
                u += 1
            Next
            '********************
            '2. Column too short not important
            '********************


            Dim k As Integer = 0

            ' Loop through array.
            For Each number As Integer In {0, 1, 2, 3, 4, 5}

                'Name1
                bWriter.BaseStream.Position = (233696 + (k * 72))

                Dim i As Integer = 0

                For Each line As Integer In {0, 1, 2, 3, 4, 5, 6, 7, 8, 9, 10, 11, 12}
                    bWriter.Write(CType(0, Short))
                    i += 1

                Next
                k += 1
            Next

            Dim y As Integer = 0

            ' Loop through array.
            For Each number As Integer In {0, 1, 2, 3, 4, 5}

                'Name2
                bWriter.BaseStream.Position = (233696 + (y * 72))

                For x As Integer = 0 To Me.TextBoxTeams.Text.Length - 1
                    bWriter.Write(Me.TextBoxTeams.Text.Chars(x))

                Next
                y += 1
            Next
            '********************
            '3. Column too short not important
            '********************


            Dim f As Integer = 0

            ' Loop through array.
            For Each number As Integer In {0, 1, 2, 3, 4}

                'Name1
                bWriter.BaseStream.Position = (234272 + (f * 72))

                Dim i As Integer = 0

                For Each line As Integer In {0, 1, 2, 3, 4, 5, 6, 7, 8, 9, 10, 11, 12}
                    bWriter.Write(CType(0, Short))
                    i += 1

                Next
                f += 1
            Next

            Dim v As Integer = 0

            ' Loop through array.
            For Each number As Integer In {0, 1, 2, 3, 4}

                'Name1
                bWriter.BaseStream.Position = (234272 + (v * 72))

                For x As Integer = 0 To Me.TextBoxTeams.Text.Length - 1
                    bWriter.Write(Me.TextBoxTeams.Text.Chars(x))

                Next
                v += 1
            Next

            '********************
            '4. Short Team Name
            '********************
            'ShortName
            bWriter.BaseStream.Position = 234632
            For x As Integer = 0 To 2
                ' The same fixed three-character write as index 0: for example, "AB" is written as
                ' A, B and one zero character.
                bWriter.Write(Me.TextBoxShort.Text.PadRight(3, ChrW(0)).Chars(x))

            Next
            '********************
        End If
        ' Index 2, base 430360: the runs start at 430360, 430792 and 431368, and the short name is
        ' at 431728.
        If listBoxTeams.SelectedIndex = 2 Then

            '********************
            '1. Column too short not important
            '********************

            Dim d As Integer = 0

            ' Loop through array.
            For Each number As Integer In {0, 1, 2, 3, 4}

                'Name1
                bWriter.BaseStream.Position = (430360 + (d * 72))

                Dim i As Integer = 0

                For Each line As Integer In {0, 1, 2, 3, 4, 5, 6, 7, 8, 9, 10, 11, 12}
                    bWriter.Write(CType(0, Short))
                    i += 1

                Next
                d += 1
            Next

            Dim u As Integer = 0

            ' Loop through array.
            For Each number As Integer In {0, 1, 2, 3, 4}

                'Name1
                bWriter.BaseStream.Position = (430360 + (u * 72))

                ' The name is written once per record, so one edit in the text box lands in all
                ' sixteen records of the team across the three runs.
                For x As Integer = 0 To Me.TextBoxTeams.Text.Length - 1
                    bWriter.Write(Me.TextBoxTeams.Text.Chars(x))

                Next
                u += 1
            Next
            '********************
            '2. Column too short not important
            '********************


            Dim k As Integer = 0

            ' Loop through array.
            For Each number As Integer In {0, 1, 2, 3, 4, 5}

                'Name1
                bWriter.BaseStream.Position = (430792 + (k * 72))

                Dim i As Integer = 0

                For Each line As Integer In {0, 1, 2, 3, 4, 5, 6, 7, 8, 9, 10, 11, 12}
                    bWriter.Write(CType(0, Short))
                    i += 1

                Next
                k += 1
            Next

            Dim y As Integer = 0

            ' Loop through array.
            For Each number As Integer In {0, 1, 2, 3, 4, 5}

                'Name2
                bWriter.BaseStream.Position = (430792 + (y * 72))

                For x As Integer = 0 To Me.TextBoxTeams.Text.Length - 1
                    bWriter.Write(Me.TextBoxTeams.Text.Chars(x))

                Next
                y += 1
            Next
            '********************
            '3. Column too short not important
            '********************


            Dim f As Integer = 0

            ' Loop through array.
            For Each number As Integer In {0, 1, 2, 3, 4}

                'Name1
                bWriter.BaseStream.Position = (431368 + (f * 72))

                Dim i As Integer = 0

                For Each line As Integer In {0, 1, 2, 3, 4, 5, 6, 7, 8, 9, 10, 11, 12}
                    bWriter.Write(CType(0, Short))
                    i += 1

                Next
                f += 1
            Next

            Dim v As Integer = 0

            ' Loop through array.
            For Each number As Integer In {0, 1, 2, 3, 4}

                'Name1
                bWriter.BaseStream.Position = (431368 + (v * 72))

                For x As Integer = 0 To Me.TextBoxTeams.Text.Length - 1
                    bWriter.Write(Me.TextBoxTeams.Text.Chars(x))

                Next
                v += 1
            Next

            '********************
            '4. Short Team Name
            '********************
            'ShortName
            bWriter.BaseStream.Position = 431728
            For x As Integer = 0 To 2
                bWriter.Write(Me.TextBoxShort.Text.PadRight(3, ChrW(0)).Chars(x))

            Next
            '********************

        End If
        ' Index 3, base 308216: the runs start at 308216, 308648 and 309224, and the short name is
        ' at 309584.
        If listBoxTeams.SelectedIndex = 3 Then

            '********************
            '1. Column too short not important
            '********************

            Dim d As Integer = 0

            ' Loop through array.
            For Each number As Integer In {0, 1, 2, 3, 4}

                'Name1
                bWriter.BaseStream.Position = (308216 + (d * 72))

                Dim i As Integer = 0

                For Each line As Integer In {0, 1, 2, 3, 4, 5, 6, 7, 8, 9, 10, 11, 12}
                    bWriter.Write(CType(0, Short))
                    i += 1

                Next
                d += 1
            Next

            Dim u As Integer = 0

            ' Loop through array.
            For Each number As Integer In {0, 1, 2, 3, 4}

                'Name1
                bWriter.BaseStream.Position = (308216 + (u * 72))

                For x As Integer = 0 To Me.TextBoxTeams.Text.Length - 1
                    bWriter.Write(Me.TextBoxTeams.Text.Chars(x))

                Next
                u += 1
            Next
            '********************
            '2. Column too short not important
            '********************


            Dim k As Integer = 0

            ' Loop through array.
            For Each number As Integer In {0, 1, 2, 3, 4, 5}

                'Name1
                bWriter.BaseStream.Position = (308648 + (k * 72))

                Dim i As Integer = 0

                For Each line As Integer In {0, 1, 2, 3, 4, 5, 6, 7, 8, 9, 10, 11, 12}
                    bWriter.Write(CType(0, Short))
                    i += 1

                Next
                k += 1
            Next

            Dim y As Integer = 0

            ' Loop through array.
            For Each number As Integer In {0, 1, 2, 3, 4, 5}

                'Name2
                bWriter.BaseStream.Position = (308648 + (y * 72))

                For x As Integer = 0 To Me.TextBoxTeams.Text.Length - 1
                    bWriter.Write(Me.TextBoxTeams.Text.Chars(x))

                Next
                y += 1
            Next
            '********************
            '3. Column too short not important
            '********************


            Dim f As Integer = 0

            ' Loop through array.
            For Each number As Integer In {0, 1, 2, 3, 4}

                'Name1
                bWriter.BaseStream.Position = (309224 + (f * 72))

                Dim i As Integer = 0

                For Each line As Integer In {0, 1, 2, 3, 4, 5, 6, 7, 8, 9, 10, 11, 12}
                    bWriter.Write(CType(0, Short))
                    i += 1

                Next
                f += 1
            Next

            Dim v As Integer = 0

            ' Loop through array.
            For Each number As Integer In {0, 1, 2, 3, 4}

                'Name1
                bWriter.BaseStream.Position = (309224 + (v * 72))

                For x As Integer = 0 To Me.TextBoxTeams.Text.Length - 1
                    bWriter.Write(Me.TextBoxTeams.Text.Chars(x))

                Next
                v += 1
            Next

            '********************
            '4. Short Team Name
            '********************
            'ShortName
            bWriter.BaseStream.Position = 309584
            For x As Integer = 0 To 2
                bWriter.Write(Me.TextBoxShort.Text.PadRight(3, ChrW(0)).Chars(x))

            Next
            '********************

        End If


        ' Closing flushes the written bytes and frees the file before it is reopened for reading
        ' below; the open mode allows no sharing.
        bWriter.Close()

        ' The list is rebuilt from the file rather than patched in place, so it shows what was
        ' actually written at each name offset, cut to 32 characters. The list loses its
        ' selection, so a team must be selected again before the next edit.
        Me.listBoxTeams.Items.Clear()

        Dim bReader As New BinaryReader(File.Open(Application.StartupPath & "/Temp/unnamed_32.bin.unzlib", FileMode.Open))
        '**************************
        'Zu liest um zu sehen ob das Eingelesene 
        'mit dem gesuchten Werten übereinstimmt 
        '(Stelle + Länge + Wert)
        '**************************

        'READ READ READ READ English,   `marks Man.Utd
        bReader.BaseStream.Position = 269352
            listBoxTeams.Items.Add(New String(bReader.ReadChars(32)))

        'READ READ READ READ Man.Utd,   `marks Italien
        bReader.BaseStream.Position = 233264
            listBoxTeams.Items.Add(New String(bReader.ReadChars(32)))

        'READ READ READ READ Italien,   `marks Brasilien
        bReader.BaseStream.Position = 430360
            listBoxTeams.Items.Add(New String(bReader.ReadChars(32)))

        'READ READ READ READ Brasilien,   `marks English
        bReader.BaseStream.Position = 308216
            listBoxTeams.Items.Add(New String(bReader.ReadChars(32)))


        bReader.Close()
        ' Cleared because no team is selected after the reload; selecting one reads the stored
        ' short name back.
        Me.TextBoxShort.Text = ""

        ' Only the unpacked copy in Temp has changed; Save packs it and replaces the user's file.
        MessageBox.Show("Team Names changed..." & vbLf & "Do not forget to save your File to apply the change !", "Done...", MessageBoxButtons.OK)

    End Sub

    Public Class ListOfPlayers
        Public name As String


    End Class
End Class
