' Runs a launcher window where the player picks custom weapon packs from two lists and then starts
' the game. At load it fills each list from a text file whose line positions map to numbered pack
' folders, shows each list's default picture, takes the launch button's caption from a text file
' and asks any running iw3mp process to close. Picking item N shows that pack's picture and text
' and, for N from 1 to 50, copies the pack's archive into the working directory: list 1 installs
' it as zz_weapons.iwd and list 2 as zzz_weapons.iwd. Every path is relative, so the launcher
' finds its folders only when started in the directory that holds them. Each handler runs under On
' Error Resume Next and uses Err only to report archive failures.
Imports System.IO

Public Class Form1

    ''' <summary>
    ''' Runs once as the form loads, before it is first shown, so the window appears only after the
    ''' process loop ends. Each running iw3mp process that stays up adds up to ten seconds; for
    ''' example, two instances that ignore the close request delay the window by about twenty
    ''' seconds.
    ''' </summary>
    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load


        ' From here on a failing statement is skipped and the next one runs. A missing list file,
        ' picture or caption file leaves that control as the designer set it, and the rest of the
        ' load still happens; no error from this method is ever shown.
        On Error Resume Next

        ' Each line of the text file becomes one list item, and only its position is used. The
        ' first line is index 0, the base entry; the second is index 1, which the selection
        ' handler maps to folder Custom Models 1\1. The item's text never enters a path, and blank
        ' lines keep their own index. Binding can select the first item and so raise
        ' ComboBox1_SelectedIndexChanged with index 0, which copies nothing. If the file is
        ' missing the list stays empty and no pack can be picked from it.
        ComboBox1.DataSource = File.ReadAllLines("Custom Models 1\Game\Custom Models.txt")
        ' The second list is bound the same way from its own root. Its picks go through
        ' ComboBox2_SelectedIndexChanged, which installs under a different archive name, so the
        ' two lists never write the same file.
        ComboBox2.DataSource = File.ReadAllLines("Custom Models 2\Game\Custom Models.txt")
        ' The whole file, line breaks included, becomes the launch button's caption, so a trailing
        ' newline ends up in the caption too. This file is separate from the Game\Mod.txt files
        ' that the index-0 picks put in the labels.
        Button1.Text = File.ReadAllText("Load\Mod.txt")
        ' This is the same picture the index-0 branch of each selection handler loads, so the
        ' start view looks as if the first item were picked. A missing png leaves the box as
        ' designed.
        PictureBox1.Image = Image.FromFile("Custom Models 1\Image\1.png")
        PictureBox2.Image = Image.FromFile("Custom Models 2\Image\1.png")
        'CLOSES IW3MP IN LOAD
        Dim Processes() As Process = Process.GetProcessesByName("iw3mp")

        ' Count comes from the array through LINQ. The bound Count - 1 covers indices 0 to Count -
        ' 1, and an empty array gives 0 To -1, which runs no iteration.
        For i As Integer = 0 To Processes.Count - 1
            ' CloseMainWindow only asks each process's main window to close and returns at once,
            ' so the launcher waits up to ten seconds for the game to end and release its
            ' archives. A game still running after that can make a pick fail, which the handlers
            ' then show in a message.
            Processes(i).CloseMainWindow()
            ' A process with no main window gets False from CloseMainWindow and receives no close
            ' request. This call then spends the full ten seconds, and the process can still be
            ' running when Load returns. Neither result is looked at, so the loop moves to the
            ' next process either way.
            Processes(i).WaitForExit(10000)
        Next
    End Sub

    ''' <summary>
    ''' Runs each time list 1's selected index changes, including when the list is first bound.
    ''' Choosing the item that is already selected raises no event, so reinstalling a pack needs
    ''' another item picked first and then this one. The index is tested by 51 separate If blocks.
    ''' Block 0 only shows the base picture and text; each block N from 1 to 50 shows folder N's
    ''' picture and text and installs its archive as zz_weapons.iwd. An index of -1 or above 50
    ''' matches no block and leaves picture, label and archive unchanged.
    ''' </summary>
    Private Sub ComboBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox1.SelectedIndexChanged

        'MODS FOLDER 1

        On Error Resume Next

        ' Index 0 is the first line of Custom Models.txt. It reads Image and Game directly under
        ' Custom Models 1, not a numbered folder, and copies no archive, so selecting it keeps
        ' whatever zz_weapons.iwd an earlier pick installed.
        If ComboBox1.SelectedIndex = 0 Then
            ' Loading the same png as Form1_Load restores the start picture after another pack was
            ' shown; a missing file leaves the last pack's picture in place.
            PictureBox1.Image = Image.FromFile("Custom Models 1\Image\1.png")
            'DRAWS THE MOD IMAGE AND NAME
            Label1.Text = File.ReadAllText("Custom Models 1\Game\Mod.txt")

        End If

        ' Index 1 is the second line of Custom Models.txt, and every path in this block uses
        ' folder 1, for example Custom Models 1\1\Image\1.png. The blocks for 2 to 50 repeat these
        ' steps with their own number in all three paths, so a pack 51 would need both a further
        ' line in the list file and a block of its own.
        If ComboBox1.SelectedIndex = 1 Then
            ' If the png is missing or not a readable image, FromFile fails and the box keeps the
            ' previous pick's image. The label below may still change, so picture and text can
            ' then describe two different packs.
            PictureBox1.Image = Image.FromFile("Custom Models 1\1\Image\1.png")
            ' The label shows the entire text of the pack's In game\1.txt, line breaks included.
            ' If that file is absent, the previous text stays.
            Label1.Text = File.ReadAllText("Custom Models 1\1\In game\1.txt")

            'UPDATE = CHECKS THE WEAPONS AND UPDATE THEM

            Dim source As String
            ' Declared inside the If, these variables have block scope, so every block can use the
            ' names source and dest without clashing with the others.
            Dim dest As String
            ' The path is relative to the working directory, three levels down in the pack folder.
            ' The pack folder keeps its archive after the copy, so the same pack can be installed
            ' any number of times.
            source = "Custom Models 1\1\Weapon Update\zz_weapons.iwd"
            ' There is no folder part, so for a working directory W the archive lands as
            ' W\zz_weapons.iwd. Started elsewhere, the launcher would write there instead, and the
            ' source probe then fails unless that directory holds its own Custom Models 1 folder.
            dest = "zz_weapons.iwd"
            ' File.Copy without an overwrite flag fails when the destination exists, so the old
            ' archive is deleted first. File.Delete does nothing when the file is absent. The
            ' source is opened first, so a missing archive leaves the installed one in place. Err
            ' is cleared before, so a missing picture or text alone raises no message; any failure
            ' to open, delete or copy the archive is shown, as the pack is then not installed.
            Err.Clear()
            ' Opening the source and closing it at once only tests whether it can be read. The
            ' test fails for a missing file, a path naming a directory or denied read access. On
            ' failure no stream is returned, so the rest of the statement, Close included, is
            ' skipped and Err holds the error.
            File.OpenRead(source).Close()
            ' Err was cleared just before, so it is zero here only when the probe succeeded. The
            ' delete can still fail, for example when another process holds zz_weapons.iwd open or
            ' the file is read-only. Err then turns nonzero and the old archive stays.
            If Err.Number = 0 Then File.Delete(dest)
            ' Runs whatever the two steps above found. With the source present and the target
            ' absent or deleted, the copy succeeds and Err stays 0. With the source missing, the
            ' copy fails too. If the delete failed, the copy fails because the target still
            ' exists. If the delete succeeded and the copy then fails, for example for lack of
            ' disk space, no zz_weapons.iwd remains until a later pick succeeds.
            File.Copy(source, dest)
            ' Err keeps only the latest failure, so with a missing source the text shown is the
            ' copy's error, not the probe's. The picture and label were already changed, so after
            ' a message they show a pack that was not installed.
            If Err.Number <> 0 Then MsgBox(Err.Description)

        End If

        ' Index 2, the third list line, runs the same steps with folder 2. Every numbered block
        ' writes the one file zz_weapons.iwd, so installing pack 2 replaces whichever list-1 pack
        ' was there; list 1 holds one pack at a time.
        If ComboBox1.SelectedIndex = 2 Then
            PictureBox1.Image = Image.FromFile("Custom Models 1\2\Image\1.png")
            Label1.Text = File.ReadAllText("Custom Models 1\2\In game\1.txt")

            'UPDATE = CHECKS THE WEAPONS AND UPDATE THEM

            Dim source As String
            Dim dest As String
            source = "Custom Models 1\2\Weapon Update\zz_weapons.iwd"
            dest = "zz_weapons.iwd"
            Err.Clear()
            File.OpenRead(source).Close()
            If Err.Number = 0 Then File.Delete(dest)
            File.Copy(source, dest)
            If Err.Number <> 0 Then MsgBox(Err.Description)

        End If

        ' The blocks are separate If statements, not ElseIf, so every test still runs after a
        ' match. SelectedIndex does not change during the handler, so at most one block does any
        ' work per event.
        If ComboBox1.SelectedIndex = 3 Then
            PictureBox1.Image = Image.FromFile("Custom Models 1\3\Image\1.png")
            Label1.Text = File.ReadAllText("Custom Models 1\3\In game\1.txt")

            'UPDATE = CHECKS THE WEAPONS AND UPDATE THEM

            Dim source As String
            Dim dest As String
            source = "Custom Models 1\3\Weapon Update\zz_weapons.iwd"
            dest = "zz_weapons.iwd"
            Err.Clear()
            File.OpenRead(source).Close()
            If Err.Number = 0 Then File.Delete(dest)
            File.Copy(source, dest)
            If Err.Number <> 0 Then MsgBox(Err.Description)

        End If

        ' Trace for index 4 with the game closed and pack 2 installed: picture and label come from
        ' folder 4 and Err is cleared. The probe opens folder 4's archive, the delete removes pack
        ' 2's zz_weapons.iwd and the copy writes pack 4's. Err stays 0 and no message appears.
        If ComboBox1.SelectedIndex = 4 Then
            PictureBox1.Image = Image.FromFile("Custom Models 1\4\Image\1.png")
            Label1.Text = File.ReadAllText("Custom Models 1\4\In game\1.txt")

            'UPDATE = CHECKS THE WEAPONS AND UPDATE THEM

            Dim source As String
            Dim dest As String
            source = "Custom Models 1\4\Weapon Update\zz_weapons.iwd"
            dest = "zz_weapons.iwd"
            Err.Clear()
            File.OpenRead(source).Close()
            If Err.Number = 0 Then File.Delete(dest)
            File.Copy(source, dest)
            If Err.Number <> 0 Then MsgBox(Err.Description)

        End If

        ' How far the blocks reach depends on the line count: a Custom Models.txt of six lines
        ' yields indices 0 to 5. This is then the last block that can run, and the higher ones
        ' never match.
        If ComboBox1.SelectedIndex = 5 Then
            PictureBox1.Image = Image.FromFile("Custom Models 1\5\Image\1.png")
            Label1.Text = File.ReadAllText("Custom Models 1\5\In game\1.txt")

            'UPDATE = CHECKS THE WEAPONS AND UPDATE THEM

            Dim source As String
            Dim dest As String
            source = "Custom Models 1\5\Weapon Update\zz_weapons.iwd"
            dest = "zz_weapons.iwd"
            Err.Clear()
            File.OpenRead(source).Close()
            If Err.Number = 0 Then File.Delete(dest)
            File.Copy(source, dest)
            If Err.Number <> 0 Then MsgBox(Err.Description)

        End If

        ' The copy runs on the UI thread, so for a large archive the window does not respond until
        ' File.Copy below returns. The picture and label set above may not be repainted before
        ' then.
        If ComboBox1.SelectedIndex = 6 Then
            PictureBox1.Image = Image.FromFile("Custom Models 1\6\Image\1.png")
            Label1.Text = File.ReadAllText("Custom Models 1\6\In game\1.txt")

            'UPDATE = CHECKS THE WEAPONS AND UPDATE THEM

            Dim source As String
            Dim dest As String
            source = "Custom Models 1\6\Weapon Update\zz_weapons.iwd"
            dest = "zz_weapons.iwd"
            Err.Clear()
            File.OpenRead(source).Close()
            If Err.Number = 0 Then File.Delete(dest)
            File.Copy(source, dest)
            If Err.Number <> 0 Then MsgBox(Err.Description)

        End If

        ' Picking 8 and then 7 again reruns this block and copies pack 7 anew, even if it is
        ' already installed; no block compares the installed file with the source.
        If ComboBox1.SelectedIndex = 7 Then
            PictureBox1.Image = Image.FromFile("Custom Models 1\7\Image\1.png")
            Label1.Text = File.ReadAllText("Custom Models 1\7\In game\1.txt")

            'UPDATE = CHECKS THE WEAPONS AND UPDATE THEM

            Dim source As String
            Dim dest As String
            source = "Custom Models 1\7\Weapon Update\zz_weapons.iwd"
            dest = "zz_weapons.iwd"
            Err.Clear()
            File.OpenRead(source).Close()
            If Err.Number = 0 Then File.Delete(dest)
            File.Copy(source, dest)
            If Err.Number <> 0 Then MsgBox(Err.Description)

        End If

        ' Folder names are the plain decimal index, so index 8 reads Custom Models 1\8 and index
        ' 10 reads Custom Models 1\10. Padded names such as 08 are not found.
        If ComboBox1.SelectedIndex = 8 Then
            PictureBox1.Image = Image.FromFile("Custom Models 1\8\Image\1.png")
            Label1.Text = File.ReadAllText("Custom Models 1\8\In game\1.txt")

            'UPDATE = CHECKS THE WEAPONS AND UPDATE THEM

            Dim source As String
            Dim dest As String
            source = "Custom Models 1\8\Weapon Update\zz_weapons.iwd"
            dest = "zz_weapons.iwd"
            Err.Clear()
            File.OpenRead(source).Close()
            If Err.Number = 0 Then File.Delete(dest)
            File.Copy(source, dest)
            If Err.Number <> 0 Then MsgBox(Err.Description)

        End If

        ' A blank or duplicated line in Custom Models.txt still takes an index. Removing one line
        ' moves every later item onto the folder numbered one lower; for example, the item that
        ' opened folder 10 then opens folder 9.
        If ComboBox1.SelectedIndex = 9 Then
            PictureBox1.Image = Image.FromFile("Custom Models 1\9\Image\1.png")
            Label1.Text = File.ReadAllText("Custom Models 1\9\In game\1.txt")

            'UPDATE = CHECKS THE WEAPONS AND UPDATE THEM

            Dim source As String
            Dim dest As String
            source = "Custom Models 1\9\Weapon Update\zz_weapons.iwd"
            dest = "zz_weapons.iwd"
            Err.Clear()
            File.OpenRead(source).Close()
            If Err.Number = 0 Then File.Delete(dest)
            File.Copy(source, dest)
            If Err.Number <> 0 Then MsgBox(Err.Description)

        End If

        ' Started with a different working folder, every relative path here resolves against that
        ' folder. The probe then fails, so each pick from 1 to 50 shows an error message, while
        ' index 0 fails without one.
        If ComboBox1.SelectedIndex = 10 Then
            PictureBox1.Image = Image.FromFile("Custom Models 1\10\Image\1.png")
            Label1.Text = File.ReadAllText("Custom Models 1\10\In game\1.txt")

            'UPDATE = CHECKS THE WEAPONS AND UPDATE THEM

            Dim source As String
            Dim dest As String
            source = "Custom Models 1\10\Weapon Update\zz_weapons.iwd"
            dest = "zz_weapons.iwd"
            Err.Clear()
            File.OpenRead(source).Close()
            If Err.Number = 0 Then File.Delete(dest)
            File.Copy(source, dest)
            If Err.Number <> 0 Then MsgBox(Err.Description)

        End If

        ' Reordering the lines of Custom Models.txt changes only the text shown in the list. The
        ' folder each position opens stays fixed, so list text and folder contents have to be kept
        ' in step by hand.
        If ComboBox1.SelectedIndex = 11 Then
            PictureBox1.Image = Image.FromFile("Custom Models 1\11\Image\1.png")
            Label1.Text = File.ReadAllText("Custom Models 1\11\In game\1.txt")

            'UPDATE = CHECKS THE WEAPONS AND UPDATE THEM

            Dim source As String
            Dim dest As String
            source = "Custom Models 1\11\Weapon Update\zz_weapons.iwd"
            dest = "zz_weapons.iwd"
            Err.Clear()
            File.OpenRead(source).Close()
            If Err.Number = 0 Then File.Delete(dest)
            File.Copy(source, dest)
            If Err.Number <> 0 Then MsgBox(Err.Description)

        End If

        ' If another process holds zz_weapons.iwd so that it cannot be deleted, the probe succeeds
        ' but the delete fails, and so does the copy. The message then shows the copy's error, and
        ' the old pack stays installed.
        If ComboBox1.SelectedIndex = 12 Then
            PictureBox1.Image = Image.FromFile("Custom Models 1\12\Image\1.png")
            Label1.Text = File.ReadAllText("Custom Models 1\12\In game\1.txt")

            'UPDATE = CHECKS THE WEAPONS AND UPDATE THEM

            Dim source As String
            Dim dest As String
            source = "Custom Models 1\12\Weapon Update\zz_weapons.iwd"
            dest = "zz_weapons.iwd"
            Err.Clear()
            File.OpenRead(source).Close()
            If Err.Number = 0 Then File.Delete(dest)
            File.Copy(source, dest)
            If Err.Number <> 0 Then MsgBox(Err.Description)

        End If

        ' A read-only zz_weapons.iwd makes File.Delete fail with an access error. The copy is then
        ' refused because the target exists, the previous pack remains, and the message shows the
        ' copy's error about the existing file.
        If ComboBox1.SelectedIndex = 13 Then
            PictureBox1.Image = Image.FromFile("Custom Models 1\13\Image\1.png")
            Label1.Text = File.ReadAllText("Custom Models 1\13\In game\1.txt")

            'UPDATE = CHECKS THE WEAPONS AND UPDATE THEM

            Dim source As String
            Dim dest As String
            source = "Custom Models 1\13\Weapon Update\zz_weapons.iwd"
            dest = "zz_weapons.iwd"
            Err.Clear()
            File.OpenRead(source).Close()
            If Err.Number = 0 Then File.Delete(dest)
            File.Copy(source, dest)
            If Err.Number <> 0 Then MsgBox(Err.Description)

        End If

        ' Nothing checks that the source is a valid archive. Any readable file at that path is
        ' copied under the archive name.
        If ComboBox1.SelectedIndex = 14 Then
            PictureBox1.Image = Image.FromFile("Custom Models 1\14\Image\1.png")
            Label1.Text = File.ReadAllText("Custom Models 1\14\In game\1.txt")

            'UPDATE = CHECKS THE WEAPONS AND UPDATE THEM

            Dim source As String
            Dim dest As String
            source = "Custom Models 1\14\Weapon Update\zz_weapons.iwd"
            dest = "zz_weapons.iwd"
            Err.Clear()
            File.OpenRead(source).Close()
            If Err.Number = 0 Then File.Delete(dest)
            File.Copy(source, dest)
            If Err.Number <> 0 Then MsgBox(Err.Description)

        End If

        ' Because Err is cleared right before the archive steps, an error left by this block's
        ' picture or label cannot change the delete decision below.
        If ComboBox1.SelectedIndex = 15 Then
            PictureBox1.Image = Image.FromFile("Custom Models 1\15\Image\1.png")
            Label1.Text = File.ReadAllText("Custom Models 1\15\In game\1.txt")

            'UPDATE = CHECKS THE WEAPONS AND UPDATE THEM

            Dim source As String
            Dim dest As String
            source = "Custom Models 1\15\Weapon Update\zz_weapons.iwd"
            dest = "zz_weapons.iwd"
            Err.Clear()
            File.OpenRead(source).Close()
            If Err.Number = 0 Then File.Delete(dest)
            File.Copy(source, dest)
            If Err.Number <> 0 Then MsgBox(Err.Description)

        End If

        ' All three paths in a block carry the number as a literal rather than being built from
        ' SelectedIndex. Renumbering a pack therefore means editing its image, text and archive
        ' paths together.
        If ComboBox1.SelectedIndex = 16 Then
            PictureBox1.Image = Image.FromFile("Custom Models 1\16\Image\1.png")
            Label1.Text = File.ReadAllText("Custom Models 1\16\In game\1.txt")

            'UPDATE = CHECKS THE WEAPONS AND UPDATE THEM

            Dim source As String
            Dim dest As String
            source = "Custom Models 1\16\Weapon Update\zz_weapons.iwd"
            dest = "zz_weapons.iwd"
            Err.Clear()
            File.OpenRead(source).Close()
            If Err.Number = 0 Then File.Delete(dest)
            File.Copy(source, dest)
            If Err.Number <> 0 Then MsgBox(Err.Description)

        End If

        ' Item 17 is the eighteenth line of the list file; every block follows the same rule, line
        ' number = index + 1.
        If ComboBox1.SelectedIndex = 17 Then
            PictureBox1.Image = Image.FromFile("Custom Models 1\17\Image\1.png")
            Label1.Text = File.ReadAllText("Custom Models 1\17\In game\1.txt")

            'UPDATE = CHECKS THE WEAPONS AND UPDATE THEM

            Dim source As String
            Dim dest As String
            source = "Custom Models 1\17\Weapon Update\zz_weapons.iwd"
            dest = "zz_weapons.iwd"
            Err.Clear()
            File.OpenRead(source).Close()
            If Err.Number = 0 Then File.Delete(dest)
            File.Copy(source, dest)
            If Err.Number <> 0 Then MsgBox(Err.Description)

        End If

        ' File.Copy carries the source's file attributes over. A read-only pack archive therefore
        ' installs a read-only zz_weapons.iwd, and the delete in the next pick fails, so that pick
        ' shows a message.
        If ComboBox1.SelectedIndex = 18 Then
            PictureBox1.Image = Image.FromFile("Custom Models 1\18\Image\1.png")
            Label1.Text = File.ReadAllText("Custom Models 1\18\In game\1.txt")

            'UPDATE = CHECKS THE WEAPONS AND UPDATE THEM

            Dim source As String
            Dim dest As String
            source = "Custom Models 1\18\Weapon Update\zz_weapons.iwd"
            dest = "zz_weapons.iwd"
            Err.Clear()
            File.OpenRead(source).Close()
            If Err.Number = 0 Then File.Delete(dest)
            File.Copy(source, dest)
            If Err.Number <> 0 Then MsgBox(Err.Description)

        End If

        If ComboBox1.SelectedIndex = 19 Then
            PictureBox1.Image = Image.FromFile("Custom Models 1\19\Image\1.png")
            Label1.Text = File.ReadAllText("Custom Models 1\19\In game\1.txt")

            'UPDATE = CHECKS THE WEAPONS AND UPDATE THEM

            Dim source As String
            Dim dest As String
            source = "Custom Models 1\19\Weapon Update\zz_weapons.iwd"
            dest = "zz_weapons.iwd"
            Err.Clear()
            File.OpenRead(source).Close()
            If Err.Number = 0 Then File.Delete(dest)
            File.Copy(source, dest)
            If Err.Number <> 0 Then MsgBox(Err.Description)

        End If

        ' Only one block's copy runs per event, so switching quickly between items installs each
        ' in turn. The file is left holding the last pack whose copy succeeded, unless a later
        ' delete succeeded and its copy failed.
        If ComboBox1.SelectedIndex = 20 Then
            PictureBox1.Image = Image.FromFile("Custom Models 1\20\Image\1.png")
            Label1.Text = File.ReadAllText("Custom Models 1\20\In game\1.txt")

            'UPDATE = CHECKS THE WEAPONS AND UPDATE THEM

            Dim source As String
            Dim dest As String
            source = "Custom Models 1\20\Weapon Update\zz_weapons.iwd"
            dest = "zz_weapons.iwd"
            Err.Clear()
            File.OpenRead(source).Close()
            If Err.Number = 0 Then File.Delete(dest)
            File.Copy(source, dest)
            If Err.Number <> 0 Then MsgBox(Err.Description)

        End If

        If ComboBox1.SelectedIndex = 21 Then
            PictureBox1.Image = Image.FromFile("Custom Models 1\21\Image\1.png")
            Label1.Text = File.ReadAllText("Custom Models 1\21\In game\1.txt")

            'UPDATE = CHECKS THE WEAPONS AND UPDATE THEM

            Dim source As String
            Dim dest As String
            source = "Custom Models 1\21\Weapon Update\zz_weapons.iwd"
            dest = "zz_weapons.iwd"
            Err.Clear()
            File.OpenRead(source).Close()
            If Err.Number = 0 Then File.Delete(dest)
            File.Copy(source, dest)
            If Err.Number <> 0 Then MsgBox(Err.Description)

        End If

        ' The message box is modal and the handler waits for it, so the lists and button cannot be
        ' used until the user closes it. Nothing further in this event acts after it.
        If ComboBox1.SelectedIndex = 22 Then
            PictureBox1.Image = Image.FromFile("Custom Models 1\22\Image\1.png")
            Label1.Text = File.ReadAllText("Custom Models 1\22\In game\1.txt")

            'UPDATE = CHECKS THE WEAPONS AND UPDATE THEM

            Dim source As String
            Dim dest As String
            source = "Custom Models 1\22\Weapon Update\zz_weapons.iwd"
            dest = "zz_weapons.iwd"
            Err.Clear()
            File.OpenRead(source).Close()
            If Err.Number = 0 Then File.Delete(dest)
            File.Copy(source, dest)
            If Err.Number <> 0 Then MsgBox(Err.Description)

        End If

        ' Stepping through the closed list with the arrow keys changes SelectedIndex once per key
        ' press. Each step runs its block, so every pack passed over is installed before the next
        ' one replaces it.
        If ComboBox1.SelectedIndex = 23 Then
            PictureBox1.Image = Image.FromFile("Custom Models 1\23\Image\1.png")
            Label1.Text = File.ReadAllText("Custom Models 1\23\In game\1.txt")

            'UPDATE = CHECKS THE WEAPONS AND UPDATE THEM

            Dim source As String
            Dim dest As String
            source = "Custom Models 1\23\Weapon Update\zz_weapons.iwd"
            dest = "zz_weapons.iwd"
            Err.Clear()
            File.OpenRead(source).Close()
            If Err.Number = 0 Then File.Delete(dest)
            File.Copy(source, dest)
            If Err.Number <> 0 Then MsgBox(Err.Description)

        End If

        If ComboBox1.SelectedIndex = 24 Then
            PictureBox1.Image = Image.FromFile("Custom Models 1\24\Image\1.png")
            Label1.Text = File.ReadAllText("Custom Models 1\24\In game\1.txt")

            'UPDATE = CHECKS THE WEAPONS AND UPDATE THEM

            Dim source As String
            Dim dest As String
            source = "Custom Models 1\24\Weapon Update\zz_weapons.iwd"
            dest = "zz_weapons.iwd"
            Err.Clear()
            File.OpenRead(source).Close()
            If Err.Number = 0 Then File.Delete(dest)
            File.Copy(source, dest)
            If Err.Number <> 0 Then MsgBox(Err.Description)

        End If

        If ComboBox1.SelectedIndex = 25 Then
            PictureBox1.Image = Image.FromFile("Custom Models 1\25\Image\1.png")
            Label1.Text = File.ReadAllText("Custom Models 1\25\In game\1.txt")

            'UPDATE = CHECKS THE WEAPONS AND UPDATE THEM

            Dim source As String
            Dim dest As String
            source = "Custom Models 1\25\Weapon Update\zz_weapons.iwd"
            dest = "zz_weapons.iwd"
            Err.Clear()
            File.OpenRead(source).Close()
            If Err.Number = 0 Then File.Delete(dest)
            File.Copy(source, dest)
            If Err.Number <> 0 Then MsgBox(Err.Description)

        End If

        ' Form1_Load closes iw3mp only once, at start, and the handlers do not check for the game.
        ' A pick made after the game was started again faces whatever hold it keeps on
        ' zz_weapons.iwd.
        If ComboBox1.SelectedIndex = 26 Then
            PictureBox1.Image = Image.FromFile("Custom Models 1\26\Image\1.png")
            Label1.Text = File.ReadAllText("Custom Models 1\26\In game\1.txt")

            'UPDATE = CHECKS THE WEAPONS AND UPDATE THEM

            Dim source As String
            Dim dest As String
            source = "Custom Models 1\26\Weapon Update\zz_weapons.iwd"
            dest = "zz_weapons.iwd"
            Err.Clear()
            File.OpenRead(source).Close()
            If Err.Number = 0 Then File.Delete(dest)
            File.Copy(source, dest)
            If Err.Number <> 0 Then MsgBox(Err.Description)

        End If

        ' FromFile decodes by content, not by extension. A 1.png holding another format GDI+ can
        ' read is still shown, and one it cannot read leaves the previous picture.
        If ComboBox1.SelectedIndex = 27 Then
            PictureBox1.Image = Image.FromFile("Custom Models 1\27\Image\1.png")
            Label1.Text = File.ReadAllText("Custom Models 1\27\In game\1.txt")

            'UPDATE = CHECKS THE WEAPONS AND UPDATE THEM

            Dim source As String
            Dim dest As String
            source = "Custom Models 1\27\Weapon Update\zz_weapons.iwd"
            dest = "zz_weapons.iwd"
            Err.Clear()
            File.OpenRead(source).Close()
            If Err.Number = 0 Then File.Delete(dest)
            File.Copy(source, dest)
            If Err.Number <> 0 Then MsgBox(Err.Description)

        End If

        If ComboBox1.SelectedIndex = 28 Then
            PictureBox1.Image = Image.FromFile("Custom Models 1\28\Image\1.png")
            Label1.Text = File.ReadAllText("Custom Models 1\28\In game\1.txt")

            'UPDATE = CHECKS THE WEAPONS AND UPDATE THEM

            Dim source As String
            Dim dest As String
            source = "Custom Models 1\28\Weapon Update\zz_weapons.iwd"
            dest = "zz_weapons.iwd"
            Err.Clear()
            File.OpenRead(source).Close()
            If Err.Number = 0 Then File.Delete(dest)
            File.Copy(source, dest)
            If Err.Number <> 0 Then MsgBox(Err.Description)

        End If

        If ComboBox1.SelectedIndex = 29 Then
            PictureBox1.Image = Image.FromFile("Custom Models 1\29\Image\1.png")
            Label1.Text = File.ReadAllText("Custom Models 1\29\In game\1.txt")

            'UPDATE = CHECKS THE WEAPONS AND UPDATE THEM

            Dim source As String
            Dim dest As String
            source = "Custom Models 1\29\Weapon Update\zz_weapons.iwd"
            dest = "zz_weapons.iwd"
            Err.Clear()
            File.OpenRead(source).Close()
            If Err.Number = 0 Then File.Delete(dest)
            File.Copy(source, dest)
            If Err.Number <> 0 Then MsgBox(Err.Description)

        End If

        If ComboBox1.SelectedIndex = 30 Then
            PictureBox1.Image = Image.FromFile("Custom Models 1\30\Image\1.png")
            Label1.Text = File.ReadAllText("Custom Models 1\30\In game\1.txt")

            'UPDATE = CHECKS THE WEAPONS AND UPDATE THEM

            Dim source As String
            Dim dest As String
            source = "Custom Models 1\30\Weapon Update\zz_weapons.iwd"
            dest = "zz_weapons.iwd"
            Err.Clear()
            File.OpenRead(source).Close()
            If Err.Number = 0 Then File.Delete(dest)
            File.Copy(source, dest)
            If Err.Number <> 0 Then MsgBox(Err.Description)

        End If

        ' An empty 1.txt sets the label to an empty string, while a missing file keeps the
        ' previous text, so the two cases look different on screen.
        If ComboBox1.SelectedIndex = 31 Then
            PictureBox1.Image = Image.FromFile("Custom Models 1\31\Image\1.png")
            Label1.Text = File.ReadAllText("Custom Models 1\31\In game\1.txt")

            'UPDATE = CHECKS THE WEAPONS AND UPDATE THEM

            Dim source As String
            Dim dest As String
            source = "Custom Models 1\31\Weapon Update\zz_weapons.iwd"
            dest = "zz_weapons.iwd"
            Err.Clear()
            File.OpenRead(source).Close()
            If Err.Number = 0 Then File.Delete(dest)
            File.Copy(source, dest)
            If Err.Number <> 0 Then MsgBox(Err.Description)

        End If

        If ComboBox1.SelectedIndex = 32 Then
            PictureBox1.Image = Image.FromFile("Custom Models 1\32\Image\1.png")
            Label1.Text = File.ReadAllText("Custom Models 1\32\In game\1.txt")

            'UPDATE = CHECKS THE WEAPONS AND UPDATE THEM

            Dim source As String
            Dim dest As String
            source = "Custom Models 1\32\Weapon Update\zz_weapons.iwd"
            dest = "zz_weapons.iwd"
            Err.Clear()
            File.OpenRead(source).Close()
            If Err.Number = 0 Then File.Delete(dest)
            File.Copy(source, dest)
            If Err.Number <> 0 Then MsgBox(Err.Description)

        End If

        If ComboBox1.SelectedIndex = 33 Then
            PictureBox1.Image = Image.FromFile("Custom Models 1\33\Image\1.png")
            Label1.Text = File.ReadAllText("Custom Models 1\33\In game\1.txt")

            'UPDATE = CHECKS THE WEAPONS AND UPDATE THEM

            Dim source As String
            Dim dest As String
            source = "Custom Models 1\33\Weapon Update\zz_weapons.iwd"
            dest = "zz_weapons.iwd"
            Err.Clear()
            File.OpenRead(source).Close()
            If Err.Number = 0 Then File.Delete(dest)
            File.Copy(source, dest)
            If Err.Number <> 0 Then MsgBox(Err.Description)

        End If

        If ComboBox1.SelectedIndex = 34 Then
            PictureBox1.Image = Image.FromFile("Custom Models 1\34\Image\1.png")
            Label1.Text = File.ReadAllText("Custom Models 1\34\In game\1.txt")

            'UPDATE = CHECKS THE WEAPONS AND UPDATE THEM

            Dim source As String
            Dim dest As String
            source = "Custom Models 1\34\Weapon Update\zz_weapons.iwd"
            dest = "zz_weapons.iwd"
            Err.Clear()
            File.OpenRead(source).Close()
            If Err.Number = 0 Then File.Delete(dest)
            File.Copy(source, dest)
            If Err.Number <> 0 Then MsgBox(Err.Description)

        End If

        ' A zero-byte source archive passes the probe and is installed as an empty zz_weapons.iwd.
        ' The probe checks only that the file can be opened.
        If ComboBox1.SelectedIndex = 35 Then
            PictureBox1.Image = Image.FromFile("Custom Models 1\35\Image\1.png")
            Label1.Text = File.ReadAllText("Custom Models 1\35\In game\1.txt")

            'UPDATE = CHECKS THE WEAPONS AND UPDATE THEM

            Dim source As String
            Dim dest As String
            source = "Custom Models 1\35\Weapon Update\zz_weapons.iwd"
            dest = "zz_weapons.iwd"
            Err.Clear()
            File.OpenRead(source).Close()
            If Err.Number = 0 Then File.Delete(dest)
            File.Copy(source, dest)
            If Err.Number <> 0 Then MsgBox(Err.Description)

        End If

        If ComboBox1.SelectedIndex = 36 Then
            PictureBox1.Image = Image.FromFile("Custom Models 1\36\Image\1.png")
            Label1.Text = File.ReadAllText("Custom Models 1\36\In game\1.txt")

            'UPDATE = CHECKS THE WEAPONS AND UPDATE THEM

            Dim source As String
            Dim dest As String
            source = "Custom Models 1\36\Weapon Update\zz_weapons.iwd"
            dest = "zz_weapons.iwd"
            Err.Clear()
            File.OpenRead(source).Close()
            If Err.Number = 0 Then File.Delete(dest)
            File.Copy(source, dest)
            If Err.Number <> 0 Then MsgBox(Err.Description)

        End If

        If ComboBox1.SelectedIndex = 37 Then
            PictureBox1.Image = Image.FromFile("Custom Models 1\37\Image\1.png")
            Label1.Text = File.ReadAllText("Custom Models 1\37\In game\1.txt")

            'UPDATE = CHECKS THE WEAPONS AND UPDATE THEM

            Dim source As String
            Dim dest As String
            source = "Custom Models 1\37\Weapon Update\zz_weapons.iwd"
            dest = "zz_weapons.iwd"
            Err.Clear()
            File.OpenRead(source).Close()
            If Err.Number = 0 Then File.Delete(dest)
            File.Copy(source, dest)
            If Err.Number <> 0 Then MsgBox(Err.Description)

        End If

        If ComboBox1.SelectedIndex = 38 Then
            PictureBox1.Image = Image.FromFile("Custom Models 1\38\Image\1.png")
            Label1.Text = File.ReadAllText("Custom Models 1\38\In game\1.txt")

            'UPDATE = CHECKS THE WEAPONS AND UPDATE THEM

            Dim source As String
            Dim dest As String
            source = "Custom Models 1\38\Weapon Update\zz_weapons.iwd"
            dest = "zz_weapons.iwd"
            Err.Clear()
            File.OpenRead(source).Close()
            If Err.Number = 0 Then File.Delete(dest)
            File.Copy(source, dest)
            If Err.Number <> 0 Then MsgBox(Err.Description)

        End If

        ' Any error in this handler stays inside it because of On Error Resume Next. After a
        ' failed pick, the handler returns normally and list 1 still works for the next one.
        If ComboBox1.SelectedIndex = 39 Then
            PictureBox1.Image = Image.FromFile("Custom Models 1\39\Image\1.png")
            Label1.Text = File.ReadAllText("Custom Models 1\39\In game\1.txt")

            'UPDATE = CHECKS THE WEAPONS AND UPDATE THEM

            Dim source As String
            Dim dest As String
            source = "Custom Models 1\39\Weapon Update\zz_weapons.iwd"
            dest = "zz_weapons.iwd"
            Err.Clear()
            File.OpenRead(source).Close()
            If Err.Number = 0 Then File.Delete(dest)
            File.Copy(source, dest)
            If Err.Number <> 0 Then MsgBox(Err.Description)

        End If

        If ComboBox1.SelectedIndex = 40 Then
            PictureBox1.Image = Image.FromFile("Custom Models 1\40\Image\1.png")
            Label1.Text = File.ReadAllText("Custom Models 1\40\In game\1.txt")

            'UPDATE = CHECKS THE WEAPONS AND UPDATE THEM

            Dim source As String
            Dim dest As String
            source = "Custom Models 1\40\Weapon Update\zz_weapons.iwd"
            dest = "zz_weapons.iwd"
            Err.Clear()
            File.OpenRead(source).Close()
            If Err.Number = 0 Then File.Delete(dest)
            File.Copy(source, dest)
            If Err.Number <> 0 Then MsgBox(Err.Description)

        End If

        If ComboBox1.SelectedIndex = 41 Then
            PictureBox1.Image = Image.FromFile("Custom Models 1\41\Image\1.png")
            Label1.Text = File.ReadAllText("Custom Models 1\41\In game\1.txt")

            'UPDATE = CHECKS THE WEAPONS AND UPDATE THEM

            Dim source As String
            Dim dest As String
            source = "Custom Models 1\41\Weapon Update\zz_weapons.iwd"
            dest = "zz_weapons.iwd"
            Err.Clear()
            File.OpenRead(source).Close()
            If Err.Number = 0 Then File.Delete(dest)
            File.Copy(source, dest)
            If Err.Number <> 0 Then MsgBox(Err.Description)

        End If

        If ComboBox1.SelectedIndex = 42 Then
            PictureBox1.Image = Image.FromFile("Custom Models 1\42\Image\1.png")
            Label1.Text = File.ReadAllText("Custom Models 1\42\In game\1.txt")

            'UPDATE = CHECKS THE WEAPONS AND UPDATE THEM

            Dim source As String
            Dim dest As String
            source = "Custom Models 1\42\Weapon Update\zz_weapons.iwd"
            dest = "zz_weapons.iwd"
            Err.Clear()
            File.OpenRead(source).Close()
            If Err.Number = 0 Then File.Delete(dest)
            File.Copy(source, dest)
            If Err.Number <> 0 Then MsgBox(Err.Description)

        End If

        ' The target name zz_weapons.iwd is the same literal in all fifty blocks of this handler.
        ' Renaming the installed archive means changing it in every block, and keeping it distinct
        ' from list 2's zzz_weapons.iwd keeps the lists apart.
        If ComboBox1.SelectedIndex = 43 Then
            PictureBox1.Image = Image.FromFile("Custom Models 1\43\Image\1.png")
            Label1.Text = File.ReadAllText("Custom Models 1\43\In game\1.txt")

            'UPDATE = CHECKS THE WEAPONS AND UPDATE THEM

            Dim source As String
            Dim dest As String
            source = "Custom Models 1\43\Weapon Update\zz_weapons.iwd"
            dest = "zz_weapons.iwd"
            Err.Clear()
            File.OpenRead(source).Close()
            If Err.Number = 0 Then File.Delete(dest)
            File.Copy(source, dest)
            If Err.Number <> 0 Then MsgBox(Err.Description)

        End If

        If ComboBox1.SelectedIndex = 44 Then
            PictureBox1.Image = Image.FromFile("Custom Models 1\44\Image\1.png")
            Label1.Text = File.ReadAllText("Custom Models 1\44\In game\1.txt")

            'UPDATE = CHECKS THE WEAPONS AND UPDATE THEM

            Dim source As String
            Dim dest As String
            source = "Custom Models 1\44\Weapon Update\zz_weapons.iwd"
            dest = "zz_weapons.iwd"
            Err.Clear()
            File.OpenRead(source).Close()
            If Err.Number = 0 Then File.Delete(dest)
            File.Copy(source, dest)
            If Err.Number <> 0 Then MsgBox(Err.Description)

        End If

        If ComboBox1.SelectedIndex = 45 Then
            PictureBox1.Image = Image.FromFile("Custom Models 1\45\Image\1.png")
            Label1.Text = File.ReadAllText("Custom Models 1\45\In game\1.txt")

            'UPDATE = CHECKS THE WEAPONS AND UPDATE THEM

            Dim source As String
            Dim dest As String
            source = "Custom Models 1\45\Weapon Update\zz_weapons.iwd"
            dest = "zz_weapons.iwd"
            Err.Clear()
            File.OpenRead(source).Close()
            If Err.Number = 0 Then File.Delete(dest)
            File.Copy(source, dest)
            If Err.Number <> 0 Then MsgBox(Err.Description)

        End If

        If ComboBox1.SelectedIndex = 46 Then
            PictureBox1.Image = Image.FromFile("Custom Models 1\46\Image\1.png")
            Label1.Text = File.ReadAllText("Custom Models 1\46\In game\1.txt")

            'UPDATE = CHECKS THE WEAPONS AND UPDATE THEM

            Dim source As String
            Dim dest As String
            source = "Custom Models 1\46\Weapon Update\zz_weapons.iwd"
            dest = "zz_weapons.iwd"
            Err.Clear()
            File.OpenRead(source).Close()
            If Err.Number = 0 Then File.Delete(dest)
            File.Copy(source, dest)
            If Err.Number <> 0 Then MsgBox(Err.Description)

        End If

        ' The source file name inside Weapon Update is fixed. A pack whose archive carries any
        ' other name fails the probe and installs nothing.
        If ComboBox1.SelectedIndex = 47 Then
            PictureBox1.Image = Image.FromFile("Custom Models 1\47\Image\1.png")
            Label1.Text = File.ReadAllText("Custom Models 1\47\In game\1.txt")

            'UPDATE = CHECKS THE WEAPONS AND UPDATE THEM

            Dim source As String
            Dim dest As String
            source = "Custom Models 1\47\Weapon Update\zz_weapons.iwd"
            dest = "zz_weapons.iwd"
            Err.Clear()
            File.OpenRead(source).Close()
            If Err.Number = 0 Then File.Delete(dest)
            File.Copy(source, dest)
            If Err.Number <> 0 Then MsgBox(Err.Description)

        End If

        If ComboBox1.SelectedIndex = 48 Then
            PictureBox1.Image = Image.FromFile("Custom Models 1\48\Image\1.png")
            Label1.Text = File.ReadAllText("Custom Models 1\48\In game\1.txt")

            'UPDATE = CHECKS THE WEAPONS AND UPDATE THEM

            Dim source As String
            Dim dest As String
            source = "Custom Models 1\48\Weapon Update\zz_weapons.iwd"
            dest = "zz_weapons.iwd"
            Err.Clear()
            File.OpenRead(source).Close()
            If Err.Number = 0 Then File.Delete(dest)
            File.Copy(source, dest)
            If Err.Number <> 0 Then MsgBox(Err.Description)

        End If

        If ComboBox1.SelectedIndex = 49 Then
            PictureBox1.Image = Image.FromFile("Custom Models 1\49\Image\1.png")
            Label1.Text = File.ReadAllText("Custom Models 1\49\In game\1.txt")

            'UPDATE = CHECKS THE WEAPONS AND UPDATE THEM

            Dim source As String
            Dim dest As String
            source = "Custom Models 1\49\Weapon Update\zz_weapons.iwd"
            dest = "zz_weapons.iwd"
            Err.Clear()
            File.OpenRead(source).Close()
            If Err.Number = 0 Then File.Delete(dest)
            File.Copy(source, dest)
            If Err.Number <> 0 Then MsgBox(Err.Description)

        End If

        ' Index 50, the fifty-first line of the list file, is the highest index handled. Items on
        ' the fifty-second line and beyond can be selected but run no block, so picture, label and
        ' archive stay as the previous pick left them.
        If ComboBox1.SelectedIndex = 50 Then
            PictureBox1.Image = Image.FromFile("Custom Models 1\50\Image\1.png")
            Label1.Text = File.ReadAllText("Custom Models 1\50\In game\1.txt")

            'UPDATE = CHECKS THE WEAPONS AND UPDATE THEM

            Dim source As String
            Dim dest As String
            source = "Custom Models 1\50\Weapon Update\zz_weapons.iwd"
            dest = "zz_weapons.iwd"
            Err.Clear()
            File.OpenRead(source).Close()
            If Err.Number = 0 Then File.Delete(dest)
            File.Copy(source, dest)
            If Err.Number <> 0 Then MsgBox(Err.Description)

        End If


    End Sub

    ''' <summary>
    ''' Starts the game through the shortcut and then ends the launcher. End stops the program at
    ''' once, without raising the form's closing events.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click

        'OPENS THE ACTUAL GAME
        On Error Resume Next
        ' The shortcut path is relative to the working directory, like every other path here.
        ' Starting a .lnk lets the shell open the shortcut's target. A failed start is shown in a
        ' message and the launcher stays open; End stops the launcher once the game has started.
        Process.Start("Game\Steam.lnk")
        If Err.Number <> 0 Then
            MsgBox(Err.Description)
            ' Exit Sub is needed because, under On Error Resume Next, the failed start would
            ' otherwise fall through to End and close the launcher anyway.
            Exit Sub
        End If
        End

    End Sub

    ''' <summary>
    ''' Works like the list-1 handler but with its own picture box, label and root folder, and it
    ''' installs into zzz_weapons.iwd. Because the handlers write different files, one pack from
    ''' each list can be installed at the same time, and a pick in one list never touches the
    ''' other's archive, picture or label. The same index rules apply: 0 shows the base entry only,
    ''' 1 to 50 install a pack, and other indices do nothing.
    ''' </summary>
    Private Sub ComboBox2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox2.SelectedIndexChanged

        'MODS FOLDER 2

        On Error Resume Next

        ' Index 0 reads Image and Game directly under Custom Models 2 and leaves zzz_weapons.iwd
        ' as an earlier pick left it. This block is also what binding can reach during Form1_Load.
        If ComboBox2.SelectedIndex = 0 Then
            PictureBox2.Image = Image.FromFile("Custom Models 2\Image\1.png")
            'DRAWS THE MOD IMAGE AND NAME
            Label2.Text = File.ReadAllText("Custom Models 2\Game\Mod.txt")

        End If

        ' Index 1 maps to folder Custom Models 2\1. Its archive is read from that folder's
        ' zz_weapons.iwd, while the installed copy is named zzz_weapons.iwd.
        If ComboBox2.SelectedIndex = 1 Then
            PictureBox2.Image = Image.FromFile("Custom Models 2\1\Image\1.png")
            Label2.Text = File.ReadAllText("Custom Models 2\1\In game\1.txt")

            'UPDATE = CHECKS THE WEAPONS AND UPDATE THEM

            Dim source As String
            Dim dest As String
            source = "Custom Models 2\1\Weapon Update\zz_weapons.iwd"
            ' The name has one z more than list 1's target. Pack folders in both roots keep the
            ' zz_weapons.iwd name, so a pack folder can move between the roots unchanged, and its
            ' installed copy takes the name of the list it was picked in.
            dest = "zzz_weapons.iwd"
            ' Same rule as list 1: an absent source keeps the installed zzz_weapons.iwd, and a
            ' failed install is shown.
            Err.Clear()
            File.OpenRead(source).Close()
            If Err.Number = 0 Then File.Delete(dest)
            ' If the delete succeeded and this copy fails, list 2 is left without a
            ' zzz_weapons.iwd, while list 1's zz_weapons.iwd is untouched.
            File.Copy(source, dest)
            ' Err keeps only the last failure, so whenever the copy fails the message shows the
            ' copy's text, whatever failed before it.
            If Err.Number <> 0 Then MsgBox(Err.Description)

        End If

        ' Index 2 here uses Custom Models 2\2, while the same index in list 1 uses Custom Models
        ' 1\2. The two roots may hold unrelated packs under equal numbers.
        If ComboBox2.SelectedIndex = 2 Then
            PictureBox2.Image = Image.FromFile("Custom Models 2\2\Image\1.png")
            Label2.Text = File.ReadAllText("Custom Models 2\2\In game\1.txt")

            'UPDATE = CHECKS THE WEAPONS AND UPDATE THEM

            Dim source As String
            Dim dest As String
            source = "Custom Models 2\2\Weapon Update\zz_weapons.iwd"
            dest = "zzz_weapons.iwd"
            Err.Clear()
            File.OpenRead(source).Close()
            If Err.Number = 0 Then File.Delete(dest)
            File.Copy(source, dest)
            If Err.Number <> 0 Then MsgBox(Err.Description)

        End If

        If ComboBox2.SelectedIndex = 3 Then
            PictureBox2.Image = Image.FromFile("Custom Models 2\3\Image\1.png")
            Label2.Text = File.ReadAllText("Custom Models 2\3\In game\1.txt")

            'UPDATE = CHECKS THE WEAPONS AND UPDATE THEM

            Dim source As String
            Dim dest As String
            source = "Custom Models 2\3\Weapon Update\zz_weapons.iwd"
            dest = "zzz_weapons.iwd"
            Err.Clear()
            File.OpenRead(source).Close()
            If Err.Number = 0 Then File.Delete(dest)
            File.Copy(source, dest)
            If Err.Number <> 0 Then MsgBox(Err.Description)

        End If

        If ComboBox2.SelectedIndex = 4 Then
            PictureBox2.Image = Image.FromFile("Custom Models 2\4\Image\1.png")
            Label2.Text = File.ReadAllText("Custom Models 2\4\In game\1.txt")

            'UPDATE = CHECKS THE WEAPONS AND UPDATE THEM

            Dim source As String
            Dim dest As String
            source = "Custom Models 2\4\Weapon Update\zz_weapons.iwd"
            dest = "zzz_weapons.iwd"
            Err.Clear()
            File.OpenRead(source).Close()
            If Err.Number = 0 Then File.Delete(dest)
            File.Copy(source, dest)
            If Err.Number <> 0 Then MsgBox(Err.Description)

        End If

        ' Both handlers use the same Err object, but each block clears it before its archive
        ' steps. An error left by a list-1 pick therefore cannot stop the delete here.
        If ComboBox2.SelectedIndex = 5 Then
            PictureBox2.Image = Image.FromFile("Custom Models 2\5\Image\1.png")
            Label2.Text = File.ReadAllText("Custom Models 2\5\In game\1.txt")

            'UPDATE = CHECKS THE WEAPONS AND UPDATE THEM

            Dim source As String
            Dim dest As String
            source = "Custom Models 2\5\Weapon Update\zz_weapons.iwd"
            dest = "zzz_weapons.iwd"
            Err.Clear()
            File.OpenRead(source).Close()
            If Err.Number = 0 Then File.Delete(dest)
            File.Copy(source, dest)
            If Err.Number <> 0 Then MsgBox(Err.Description)

        End If

        If ComboBox2.SelectedIndex = 6 Then
            PictureBox2.Image = Image.FromFile("Custom Models 2\6\Image\1.png")
            Label2.Text = File.ReadAllText("Custom Models 2\6\In game\1.txt")

            'UPDATE = CHECKS THE WEAPONS AND UPDATE THEM

            Dim source As String
            Dim dest As String
            source = "Custom Models 2\6\Weapon Update\zz_weapons.iwd"
            dest = "zzz_weapons.iwd"
            Err.Clear()
            File.OpenRead(source).Close()
            If Err.Number = 0 Then File.Delete(dest)
            File.Copy(source, dest)
            If Err.Number <> 0 Then MsgBox(Err.Description)

        End If

        If ComboBox2.SelectedIndex = 7 Then
            PictureBox2.Image = Image.FromFile("Custom Models 2\7\Image\1.png")
            Label2.Text = File.ReadAllText("Custom Models 2\7\In game\1.txt")

            'UPDATE = CHECKS THE WEAPONS AND UPDATE THEM

            Dim source As String
            Dim dest As String
            source = "Custom Models 2\7\Weapon Update\zz_weapons.iwd"
            dest = "zzz_weapons.iwd"
            Err.Clear()
            File.OpenRead(source).Close()
            If Err.Number = 0 Then File.Delete(dest)
            File.Copy(source, dest)
            If Err.Number <> 0 Then MsgBox(Err.Description)

        End If

        ' Trace for index 8 with no zzz_weapons.iwd yet: the probe opens Custom Models 2\8\Weapon
        ' Update\zz_weapons.iwd and File.Delete finds nothing to remove. The copy creates
        ' zzz_weapons.iwd, Err stays 0 and no message appears.
        If ComboBox2.SelectedIndex = 8 Then
            PictureBox2.Image = Image.FromFile("Custom Models 2\8\Image\1.png")
            Label2.Text = File.ReadAllText("Custom Models 2\8\In game\1.txt")

            'UPDATE = CHECKS THE WEAPONS AND UPDATE THEM

            Dim source As String
            Dim dest As String
            source = "Custom Models 2\8\Weapon Update\zz_weapons.iwd"
            dest = "zzz_weapons.iwd"
            Err.Clear()
            File.OpenRead(source).Close()
            If Err.Number = 0 Then File.Delete(dest)
            File.Copy(source, dest)
            If Err.Number <> 0 Then MsgBox(Err.Description)

        End If

        If ComboBox2.SelectedIndex = 9 Then
            PictureBox2.Image = Image.FromFile("Custom Models 2\9\Image\1.png")
            Label2.Text = File.ReadAllText("Custom Models 2\9\In game\1.txt")

            'UPDATE = CHECKS THE WEAPONS AND UPDATE THEM

            Dim source As String
            Dim dest As String
            source = "Custom Models 2\9\Weapon Update\zz_weapons.iwd"
            dest = "zzz_weapons.iwd"
            Err.Clear()
            File.OpenRead(source).Close()
            If Err.Number = 0 Then File.Delete(dest)
            File.Copy(source, dest)
            If Err.Number <> 0 Then MsgBox(Err.Description)

        End If

        If ComboBox2.SelectedIndex = 10 Then
            PictureBox2.Image = Image.FromFile("Custom Models 2\10\Image\1.png")
            Label2.Text = File.ReadAllText("Custom Models 2\10\In game\1.txt")

            'UPDATE = CHECKS THE WEAPONS AND UPDATE THEM

            Dim source As String
            Dim dest As String
            source = "Custom Models 2\10\Weapon Update\zz_weapons.iwd"
            dest = "zzz_weapons.iwd"
            Err.Clear()
            File.OpenRead(source).Close()
            If Err.Number = 0 Then File.Delete(dest)
            File.Copy(source, dest)
            If Err.Number <> 0 Then MsgBox(Err.Description)

        End If

        ' As in list 1, an item's text never selects its folder. Moving a line in list 2's Custom
        ' Models.txt moves its label in the list but not the pack it installs.
        If ComboBox2.SelectedIndex = 11 Then
            PictureBox2.Image = Image.FromFile("Custom Models 2\11\Image\1.png")
            Label2.Text = File.ReadAllText("Custom Models 2\11\In game\1.txt")

            'UPDATE = CHECKS THE WEAPONS AND UPDATE THEM

            Dim source As String
            Dim dest As String
            source = "Custom Models 2\11\Weapon Update\zz_weapons.iwd"
            dest = "zzz_weapons.iwd"
            Err.Clear()
            File.OpenRead(source).Close()
            If Err.Number = 0 Then File.Delete(dest)
            File.Copy(source, dest)
            If Err.Number <> 0 Then MsgBox(Err.Description)

        End If

        If ComboBox2.SelectedIndex = 12 Then
            PictureBox2.Image = Image.FromFile("Custom Models 2\12\Image\1.png")
            Label2.Text = File.ReadAllText("Custom Models 2\12\In game\1.txt")

            'UPDATE = CHECKS THE WEAPONS AND UPDATE THEM

            Dim source As String
            Dim dest As String
            source = "Custom Models 2\12\Weapon Update\zz_weapons.iwd"
            dest = "zzz_weapons.iwd"
            Err.Clear()
            File.OpenRead(source).Close()
            If Err.Number = 0 Then File.Delete(dest)
            File.Copy(source, dest)
            If Err.Number <> 0 Then MsgBox(Err.Description)

        End If

        If ComboBox2.SelectedIndex = 13 Then
            PictureBox2.Image = Image.FromFile("Custom Models 2\13\Image\1.png")
            Label2.Text = File.ReadAllText("Custom Models 2\13\In game\1.txt")

            'UPDATE = CHECKS THE WEAPONS AND UPDATE THEM

            Dim source As String
            Dim dest As String
            source = "Custom Models 2\13\Weapon Update\zz_weapons.iwd"
            dest = "zzz_weapons.iwd"
            Err.Clear()
            File.OpenRead(source).Close()
            If Err.Number = 0 Then File.Delete(dest)
            File.Copy(source, dest)
            If Err.Number <> 0 Then MsgBox(Err.Description)

        End If

        ' A blank line in list 2's file also takes an index, so whatever stands on the fifteenth
        ' line, blank or not, selects this block.
        If ComboBox2.SelectedIndex = 14 Then
            PictureBox2.Image = Image.FromFile("Custom Models 2\14\Image\1.png")
            Label2.Text = File.ReadAllText("Custom Models 2\14\In game\1.txt")

            'UPDATE = CHECKS THE WEAPONS AND UPDATE THEM

            Dim source As String
            Dim dest As String
            source = "Custom Models 2\14\Weapon Update\zz_weapons.iwd"
            dest = "zzz_weapons.iwd"
            Err.Clear()
            File.OpenRead(source).Close()
            If Err.Number = 0 Then File.Delete(dest)
            File.Copy(source, dest)
            If Err.Number <> 0 Then MsgBox(Err.Description)

        End If

        If ComboBox2.SelectedIndex = 15 Then
            PictureBox2.Image = Image.FromFile("Custom Models 2\15\Image\1.png")
            Label2.Text = File.ReadAllText("Custom Models 2\15\In game\1.txt")

            'UPDATE = CHECKS THE WEAPONS AND UPDATE THEM

            Dim source As String
            Dim dest As String
            source = "Custom Models 2\15\Weapon Update\zz_weapons.iwd"
            dest = "zzz_weapons.iwd"
            Err.Clear()
            File.OpenRead(source).Close()
            If Err.Number = 0 Then File.Delete(dest)
            File.Copy(source, dest)
            If Err.Number <> 0 Then MsgBox(Err.Description)

        End If

        If ComboBox2.SelectedIndex = 16 Then
            PictureBox2.Image = Image.FromFile("Custom Models 2\16\Image\1.png")
            Label2.Text = File.ReadAllText("Custom Models 2\16\In game\1.txt")

            'UPDATE = CHECKS THE WEAPONS AND UPDATE THEM

            Dim source As String
            Dim dest As String
            source = "Custom Models 2\16\Weapon Update\zz_weapons.iwd"
            dest = "zzz_weapons.iwd"
            Err.Clear()
            File.OpenRead(source).Close()
            If Err.Number = 0 Then File.Delete(dest)
            File.Copy(source, dest)
            If Err.Number <> 0 Then MsgBox(Err.Description)

        End If

        ' Item 17 sits on the eighteenth line. A list-2 file shorter than eighteen lines never
        ' reaches this block.
        If ComboBox2.SelectedIndex = 17 Then
            PictureBox2.Image = Image.FromFile("Custom Models 2\17\Image\1.png")
            Label2.Text = File.ReadAllText("Custom Models 2\17\In game\1.txt")

            'UPDATE = CHECKS THE WEAPONS AND UPDATE THEM

            Dim source As String
            Dim dest As String
            source = "Custom Models 2\17\Weapon Update\zz_weapons.iwd"
            dest = "zzz_weapons.iwd"
            Err.Clear()
            File.OpenRead(source).Close()
            If Err.Number = 0 Then File.Delete(dest)
            File.Copy(source, dest)
            If Err.Number <> 0 Then MsgBox(Err.Description)

        End If

        If ComboBox2.SelectedIndex = 18 Then
            PictureBox2.Image = Image.FromFile("Custom Models 2\18\Image\1.png")
            Label2.Text = File.ReadAllText("Custom Models 2\18\In game\1.txt")

            'UPDATE = CHECKS THE WEAPONS AND UPDATE THEM

            Dim source As String
            Dim dest As String
            source = "Custom Models 2\18\Weapon Update\zz_weapons.iwd"
            dest = "zzz_weapons.iwd"
            Err.Clear()
            File.OpenRead(source).Close()
            If Err.Number = 0 Then File.Delete(dest)
            File.Copy(source, dest)
            If Err.Number <> 0 Then MsgBox(Err.Description)

        End If

        If ComboBox2.SelectedIndex = 19 Then
            PictureBox2.Image = Image.FromFile("Custom Models 2\19\Image\1.png")
            Label2.Text = File.ReadAllText("Custom Models 2\19\In game\1.txt")

            'UPDATE = CHECKS THE WEAPONS AND UPDATE THEM

            Dim source As String
            Dim dest As String
            source = "Custom Models 2\19\Weapon Update\zz_weapons.iwd"
            dest = "zzz_weapons.iwd"
            Err.Clear()
            File.OpenRead(source).Close()
            If Err.Number = 0 Then File.Delete(dest)
            File.Copy(source, dest)
            If Err.Number <> 0 Then MsgBox(Err.Description)

        End If

        ' The working-directory rule holds here too: the root, the pictures, the texts and the
        ' target zzz_weapons.iwd all resolve against the folder the launcher was started in.
        If ComboBox2.SelectedIndex = 20 Then
            PictureBox2.Image = Image.FromFile("Custom Models 2\20\Image\1.png")
            Label2.Text = File.ReadAllText("Custom Models 2\20\In game\1.txt")

            'UPDATE = CHECKS THE WEAPONS AND UPDATE THEM

            Dim source As String
            Dim dest As String
            source = "Custom Models 2\20\Weapon Update\zz_weapons.iwd"
            dest = "zzz_weapons.iwd"
            Err.Clear()
            File.OpenRead(source).Close()
            If Err.Number = 0 Then File.Delete(dest)
            File.Copy(source, dest)
            If Err.Number <> 0 Then MsgBox(Err.Description)

        End If

        If ComboBox2.SelectedIndex = 21 Then
            PictureBox2.Image = Image.FromFile("Custom Models 2\21\Image\1.png")
            Label2.Text = File.ReadAllText("Custom Models 2\21\In game\1.txt")

            'UPDATE = CHECKS THE WEAPONS AND UPDATE THEM

            Dim source As String
            Dim dest As String
            source = "Custom Models 2\21\Weapon Update\zz_weapons.iwd"
            dest = "zzz_weapons.iwd"
            Err.Clear()
            File.OpenRead(source).Close()
            If Err.Number = 0 Then File.Delete(dest)
            File.Copy(source, dest)
            If Err.Number <> 0 Then MsgBox(Err.Description)

        End If

        If ComboBox2.SelectedIndex = 22 Then
            PictureBox2.Image = Image.FromFile("Custom Models 2\22\Image\1.png")
            Label2.Text = File.ReadAllText("Custom Models 2\22\In game\1.txt")

            'UPDATE = CHECKS THE WEAPONS AND UPDATE THEM

            Dim source As String
            Dim dest As String
            source = "Custom Models 2\22\Weapon Update\zz_weapons.iwd"
            dest = "zzz_weapons.iwd"
            Err.Clear()
            File.OpenRead(source).Close()
            If Err.Number = 0 Then File.Delete(dest)
            File.Copy(source, dest)
            If Err.Number <> 0 Then MsgBox(Err.Description)

        End If

        ' This copy also runs on the UI thread. While a large archive copies, neither list nor the
        ' launch button responds.
        If ComboBox2.SelectedIndex = 23 Then
            PictureBox2.Image = Image.FromFile("Custom Models 2\23\Image\1.png")
            Label2.Text = File.ReadAllText("Custom Models 2\23\In game\1.txt")

            'UPDATE = CHECKS THE WEAPONS AND UPDATE THEM

            Dim source As String
            Dim dest As String
            source = "Custom Models 2\23\Weapon Update\zz_weapons.iwd"
            dest = "zzz_weapons.iwd"
            Err.Clear()
            File.OpenRead(source).Close()
            If Err.Number = 0 Then File.Delete(dest)
            File.Copy(source, dest)
            If Err.Number <> 0 Then MsgBox(Err.Description)

        End If

        If ComboBox2.SelectedIndex = 24 Then
            PictureBox2.Image = Image.FromFile("Custom Models 2\24\Image\1.png")
            Label2.Text = File.ReadAllText("Custom Models 2\24\In game\1.txt")

            'UPDATE = CHECKS THE WEAPONS AND UPDATE THEM

            Dim source As String
            Dim dest As String
            source = "Custom Models 2\24\Weapon Update\zz_weapons.iwd"
            dest = "zzz_weapons.iwd"
            Err.Clear()
            File.OpenRead(source).Close()
            If Err.Number = 0 Then File.Delete(dest)
            File.Copy(source, dest)
            If Err.Number <> 0 Then MsgBox(Err.Description)

        End If

        If ComboBox2.SelectedIndex = 25 Then
            PictureBox2.Image = Image.FromFile("Custom Models 2\25\Image\1.png")
            Label2.Text = File.ReadAllText("Custom Models 2\25\In game\1.txt")

            'UPDATE = CHECKS THE WEAPONS AND UPDATE THEM

            Dim source As String
            Dim dest As String
            source = "Custom Models 2\25\Weapon Update\zz_weapons.iwd"
            dest = "zzz_weapons.iwd"
            Err.Clear()
            File.OpenRead(source).Close()
            If Err.Number = 0 Then File.Delete(dest)
            File.Copy(source, dest)
            If Err.Number <> 0 Then MsgBox(Err.Description)

        End If

        ' This handler writes only zzz_weapons.iwd, so list 1's installed pack stays in place
        ' beside the one picked here.
        If ComboBox2.SelectedIndex = 26 Then
            PictureBox2.Image = Image.FromFile("Custom Models 2\26\Image\1.png")
            Label2.Text = File.ReadAllText("Custom Models 2\26\In game\1.txt")

            'UPDATE = CHECKS THE WEAPONS AND UPDATE THEM

            Dim source As String
            Dim dest As String
            source = "Custom Models 2\26\Weapon Update\zz_weapons.iwd"
            dest = "zzz_weapons.iwd"
            Err.Clear()
            File.OpenRead(source).Close()
            If Err.Number = 0 Then File.Delete(dest)
            File.Copy(source, dest)
            If Err.Number <> 0 Then MsgBox(Err.Description)

        End If

        If ComboBox2.SelectedIndex = 27 Then
            PictureBox2.Image = Image.FromFile("Custom Models 2\27\Image\1.png")
            Label2.Text = File.ReadAllText("Custom Models 2\27\In game\1.txt")

            'UPDATE = CHECKS THE WEAPONS AND UPDATE THEM

            Dim source As String
            Dim dest As String
            source = "Custom Models 2\27\Weapon Update\zz_weapons.iwd"
            dest = "zzz_weapons.iwd"
            Err.Clear()
            File.OpenRead(source).Close()
            If Err.Number = 0 Then File.Delete(dest)
            File.Copy(source, dest)
            If Err.Number <> 0 Then MsgBox(Err.Description)

        End If

        If ComboBox2.SelectedIndex = 28 Then
            PictureBox2.Image = Image.FromFile("Custom Models 2\28\Image\1.png")
            Label2.Text = File.ReadAllText("Custom Models 2\28\In game\1.txt")

            'UPDATE = CHECKS THE WEAPONS AND UPDATE THEM

            Dim source As String
            Dim dest As String
            source = "Custom Models 2\28\Weapon Update\zz_weapons.iwd"
            dest = "zzz_weapons.iwd"
            Err.Clear()
            File.OpenRead(source).Close()
            If Err.Number = 0 Then File.Delete(dest)
            File.Copy(source, dest)
            If Err.Number <> 0 Then MsgBox(Err.Description)

        End If

        ' As in list 1, a read-only source archive installs a read-only zzz_weapons.iwd. The next
        ' list-2 pick then cannot delete it and shows a message.
        If ComboBox2.SelectedIndex = 29 Then
            PictureBox2.Image = Image.FromFile("Custom Models 2\29\Image\1.png")
            Label2.Text = File.ReadAllText("Custom Models 2\29\In game\1.txt")

            'UPDATE = CHECKS THE WEAPONS AND UPDATE THEM

            Dim source As String
            Dim dest As String
            source = "Custom Models 2\29\Weapon Update\zz_weapons.iwd"
            dest = "zzz_weapons.iwd"
            Err.Clear()
            File.OpenRead(source).Close()
            If Err.Number = 0 Then File.Delete(dest)
            File.Copy(source, dest)
            If Err.Number <> 0 Then MsgBox(Err.Description)

        End If

        If ComboBox2.SelectedIndex = 30 Then
            PictureBox2.Image = Image.FromFile("Custom Models 2\30\Image\1.png")
            Label2.Text = File.ReadAllText("Custom Models 2\30\In game\1.txt")

            'UPDATE = CHECKS THE WEAPONS AND UPDATE THEM

            Dim source As String
            Dim dest As String
            source = "Custom Models 2\30\Weapon Update\zz_weapons.iwd"
            dest = "zzz_weapons.iwd"
            Err.Clear()
            File.OpenRead(source).Close()
            If Err.Number = 0 Then File.Delete(dest)
            File.Copy(source, dest)
            If Err.Number <> 0 Then MsgBox(Err.Description)

        End If

        If ComboBox2.SelectedIndex = 31 Then
            PictureBox2.Image = Image.FromFile("Custom Models 2\31\Image\1.png")
            Label2.Text = File.ReadAllText("Custom Models 2\31\In game\1.txt")

            'UPDATE = CHECKS THE WEAPONS AND UPDATE THEM

            Dim source As String
            Dim dest As String
            source = "Custom Models 2\31\Weapon Update\zz_weapons.iwd"
            dest = "zzz_weapons.iwd"
            Err.Clear()
            File.OpenRead(source).Close()
            If Err.Number = 0 Then File.Delete(dest)
            File.Copy(source, dest)
            If Err.Number <> 0 Then MsgBox(Err.Description)

        End If

        ' A list-2 pick cannot start while a message box from either handler is open, because the
        ' box is modal.
        If ComboBox2.SelectedIndex = 32 Then
            PictureBox2.Image = Image.FromFile("Custom Models 2\32\Image\1.png")
            Label2.Text = File.ReadAllText("Custom Models 2\32\In game\1.txt")

            'UPDATE = CHECKS THE WEAPONS AND UPDATE THEM

            Dim source As String
            Dim dest As String
            source = "Custom Models 2\32\Weapon Update\zz_weapons.iwd"
            dest = "zzz_weapons.iwd"
            Err.Clear()
            File.OpenRead(source).Close()
            If Err.Number = 0 Then File.Delete(dest)
            File.Copy(source, dest)
            If Err.Number <> 0 Then MsgBox(Err.Description)

        End If

        If ComboBox2.SelectedIndex = 33 Then
            PictureBox2.Image = Image.FromFile("Custom Models 2\33\Image\1.png")
            Label2.Text = File.ReadAllText("Custom Models 2\33\In game\1.txt")

            'UPDATE = CHECKS THE WEAPONS AND UPDATE THEM

            Dim source As String
            Dim dest As String
            source = "Custom Models 2\33\Weapon Update\zz_weapons.iwd"
            dest = "zzz_weapons.iwd"
            Err.Clear()
            File.OpenRead(source).Close()
            If Err.Number = 0 Then File.Delete(dest)
            File.Copy(source, dest)
            If Err.Number <> 0 Then MsgBox(Err.Description)

        End If

        If ComboBox2.SelectedIndex = 34 Then
            PictureBox2.Image = Image.FromFile("Custom Models 2\34\Image\1.png")
            Label2.Text = File.ReadAllText("Custom Models 2\34\In game\1.txt")

            'UPDATE = CHECKS THE WEAPONS AND UPDATE THEM

            Dim source As String
            Dim dest As String
            source = "Custom Models 2\34\Weapon Update\zz_weapons.iwd"
            dest = "zzz_weapons.iwd"
            Err.Clear()
            File.OpenRead(source).Close()
            If Err.Number = 0 Then File.Delete(dest)
            File.Copy(source, dest)
            If Err.Number <> 0 Then MsgBox(Err.Description)

        End If

        ' A zero-byte source archive still passes the probe and becomes an empty zzz_weapons.iwd.
        If ComboBox2.SelectedIndex = 35 Then
            PictureBox2.Image = Image.FromFile("Custom Models 2\35\Image\1.png")
            Label2.Text = File.ReadAllText("Custom Models 2\35\In game\1.txt")

            'UPDATE = CHECKS THE WEAPONS AND UPDATE THEM

            Dim source As String
            Dim dest As String
            source = "Custom Models 2\35\Weapon Update\zz_weapons.iwd"
            dest = "zzz_weapons.iwd"
            Err.Clear()
            File.OpenRead(source).Close()
            If Err.Number = 0 Then File.Delete(dest)
            File.Copy(source, dest)
            If Err.Number <> 0 Then MsgBox(Err.Description)

        End If

        If ComboBox2.SelectedIndex = 36 Then
            PictureBox2.Image = Image.FromFile("Custom Models 2\36\Image\1.png")
            Label2.Text = File.ReadAllText("Custom Models 2\36\In game\1.txt")

            'UPDATE = CHECKS THE WEAPONS AND UPDATE THEM

            Dim source As String
            Dim dest As String
            source = "Custom Models 2\36\Weapon Update\zz_weapons.iwd"
            dest = "zzz_weapons.iwd"
            Err.Clear()
            File.OpenRead(source).Close()
            If Err.Number = 0 Then File.Delete(dest)
            File.Copy(source, dest)
            If Err.Number <> 0 Then MsgBox(Err.Description)

        End If

        If ComboBox2.SelectedIndex = 37 Then
            PictureBox2.Image = Image.FromFile("Custom Models 2\37\Image\1.png")
            Label2.Text = File.ReadAllText("Custom Models 2\37\In game\1.txt")

            'UPDATE = CHECKS THE WEAPONS AND UPDATE THEM

            Dim source As String
            Dim dest As String
            source = "Custom Models 2\37\Weapon Update\zz_weapons.iwd"
            dest = "zzz_weapons.iwd"
            Err.Clear()
            File.OpenRead(source).Close()
            If Err.Number = 0 Then File.Delete(dest)
            File.Copy(source, dest)
            If Err.Number <> 0 Then MsgBox(Err.Description)

        End If

        ' If another process holds zzz_weapons.iwd so that it cannot be deleted, the probe
        ' succeeds but delete and copy both fail. The message shows the copy's error, and the
        ' earlier list-2 pack stays.
        If ComboBox2.SelectedIndex = 38 Then
            PictureBox2.Image = Image.FromFile("Custom Models 2\38\Image\1.png")
            Label2.Text = File.ReadAllText("Custom Models 2\38\In game\1.txt")

            'UPDATE = CHECKS THE WEAPONS AND UPDATE THEM

            Dim source As String
            Dim dest As String
            source = "Custom Models 2\38\Weapon Update\zz_weapons.iwd"
            dest = "zzz_weapons.iwd"
            Err.Clear()
            File.OpenRead(source).Close()
            If Err.Number = 0 Then File.Delete(dest)
            File.Copy(source, dest)
            If Err.Number <> 0 Then MsgBox(Err.Description)

        End If

        If ComboBox2.SelectedIndex = 39 Then
            PictureBox2.Image = Image.FromFile("Custom Models 2\39\Image\1.png")
            Label2.Text = File.ReadAllText("Custom Models 2\39\In game\1.txt")

            'UPDATE = CHECKS THE WEAPONS AND UPDATE THEM

            Dim source As String
            Dim dest As String
            source = "Custom Models 2\39\Weapon Update\zz_weapons.iwd"
            dest = "zzz_weapons.iwd"
            Err.Clear()
            File.OpenRead(source).Close()
            If Err.Number = 0 Then File.Delete(dest)
            File.Copy(source, dest)
            If Err.Number <> 0 Then MsgBox(Err.Description)

        End If

        If ComboBox2.SelectedIndex = 40 Then
            PictureBox2.Image = Image.FromFile("Custom Models 2\40\Image\1.png")
            Label2.Text = File.ReadAllText("Custom Models 2\40\In game\1.txt")

            'UPDATE = CHECKS THE WEAPONS AND UPDATE THEM

            Dim source As String
            Dim dest As String
            source = "Custom Models 2\40\Weapon Update\zz_weapons.iwd"
            dest = "zzz_weapons.iwd"
            Err.Clear()
            File.OpenRead(source).Close()
            If Err.Number = 0 Then File.Delete(dest)
            File.Copy(source, dest)
            If Err.Number <> 0 Then MsgBox(Err.Description)

        End If

        ' Arrow-key steps through list 2 run each block they pass. Each pack is copied in turn,
        ' and only the last successful one remains as zzz_weapons.iwd.
        If ComboBox2.SelectedIndex = 41 Then
            PictureBox2.Image = Image.FromFile("Custom Models 2\41\Image\1.png")
            Label2.Text = File.ReadAllText("Custom Models 2\41\In game\1.txt")

            'UPDATE = CHECKS THE WEAPONS AND UPDATE THEM

            Dim source As String
            Dim dest As String
            source = "Custom Models 2\41\Weapon Update\zz_weapons.iwd"
            dest = "zzz_weapons.iwd"
            Err.Clear()
            File.OpenRead(source).Close()
            If Err.Number = 0 Then File.Delete(dest)
            File.Copy(source, dest)
            If Err.Number <> 0 Then MsgBox(Err.Description)

        End If

        If ComboBox2.SelectedIndex = 42 Then
            PictureBox2.Image = Image.FromFile("Custom Models 2\42\Image\1.png")
            Label2.Text = File.ReadAllText("Custom Models 2\42\In game\1.txt")

            'UPDATE = CHECKS THE WEAPONS AND UPDATE THEM

            Dim source As String
            Dim dest As String
            source = "Custom Models 2\42\Weapon Update\zz_weapons.iwd"
            dest = "zzz_weapons.iwd"
            Err.Clear()
            File.OpenRead(source).Close()
            If Err.Number = 0 Then File.Delete(dest)
            File.Copy(source, dest)
            If Err.Number <> 0 Then MsgBox(Err.Description)

        End If

        If ComboBox2.SelectedIndex = 43 Then
            PictureBox2.Image = Image.FromFile("Custom Models 2\43\Image\1.png")
            Label2.Text = File.ReadAllText("Custom Models 2\43\In game\1.txt")

            'UPDATE = CHECKS THE WEAPONS AND UPDATE THEM

            Dim source As String
            Dim dest As String
            source = "Custom Models 2\43\Weapon Update\zz_weapons.iwd"
            dest = "zzz_weapons.iwd"
            Err.Clear()
            File.OpenRead(source).Close()
            If Err.Number = 0 Then File.Delete(dest)
            File.Copy(source, dest)
            If Err.Number <> 0 Then MsgBox(Err.Description)

        End If

        ' Label2 takes the whole text of the pack's In game\1.txt. An empty file clears the label,
        ' and a missing one keeps the last text.
        If ComboBox2.SelectedIndex = 44 Then
            PictureBox2.Image = Image.FromFile("Custom Models 2\44\Image\1.png")
            Label2.Text = File.ReadAllText("Custom Models 2\44\In game\1.txt")

            'UPDATE = CHECKS THE WEAPONS AND UPDATE THEM

            Dim source As String
            Dim dest As String
            source = "Custom Models 2\44\Weapon Update\zz_weapons.iwd"
            dest = "zzz_weapons.iwd"
            Err.Clear()
            File.OpenRead(source).Close()
            If Err.Number = 0 Then File.Delete(dest)
            File.Copy(source, dest)
            If Err.Number <> 0 Then MsgBox(Err.Description)

        End If

        If ComboBox2.SelectedIndex = 45 Then
            PictureBox2.Image = Image.FromFile("Custom Models 2\45\Image\1.png")
            Label2.Text = File.ReadAllText("Custom Models 2\45\In game\1.txt")

            'UPDATE = CHECKS THE WEAPONS AND UPDATE THEM

            Dim source As String
            Dim dest As String
            source = "Custom Models 2\45\Weapon Update\zz_weapons.iwd"
            dest = "zzz_weapons.iwd"
            Err.Clear()
            File.OpenRead(source).Close()
            If Err.Number = 0 Then File.Delete(dest)
            File.Copy(source, dest)
            If Err.Number <> 0 Then MsgBox(Err.Description)

        End If

        If ComboBox2.SelectedIndex = 46 Then
            PictureBox2.Image = Image.FromFile("Custom Models 2\46\Image\1.png")
            Label2.Text = File.ReadAllText("Custom Models 2\46\In game\1.txt")

            'UPDATE = CHECKS THE WEAPONS AND UPDATE THEM

            Dim source As String
            Dim dest As String
            source = "Custom Models 2\46\Weapon Update\zz_weapons.iwd"
            dest = "zzz_weapons.iwd"
            Err.Clear()
            File.OpenRead(source).Close()
            If Err.Number = 0 Then File.Delete(dest)
            File.Copy(source, dest)
            If Err.Number <> 0 Then MsgBox(Err.Description)

        End If

        ' Reselecting the current item raises no event. To reinstall pack 47 after zzz_weapons.iwd
        ' was changed elsewhere, pick another item first and then this one.
        If ComboBox2.SelectedIndex = 47 Then
            PictureBox2.Image = Image.FromFile("Custom Models 2\47\Image\1.png")
            Label2.Text = File.ReadAllText("Custom Models 2\47\In game\1.txt")

            'UPDATE = CHECKS THE WEAPONS AND UPDATE THEM

            Dim source As String
            Dim dest As String
            source = "Custom Models 2\47\Weapon Update\zz_weapons.iwd"
            dest = "zzz_weapons.iwd"
            Err.Clear()
            File.OpenRead(source).Close()
            If Err.Number = 0 Then File.Delete(dest)
            File.Copy(source, dest)
            If Err.Number <> 0 Then MsgBox(Err.Description)

        End If

        If ComboBox2.SelectedIndex = 48 Then
            PictureBox2.Image = Image.FromFile("Custom Models 2\48\Image\1.png")
            Label2.Text = File.ReadAllText("Custom Models 2\48\In game\1.txt")

            'UPDATE = CHECKS THE WEAPONS AND UPDATE THEM

            Dim source As String
            Dim dest As String
            source = "Custom Models 2\48\Weapon Update\zz_weapons.iwd"
            dest = "zzz_weapons.iwd"
            Err.Clear()
            File.OpenRead(source).Close()
            If Err.Number = 0 Then File.Delete(dest)
            File.Copy(source, dest)
            If Err.Number <> 0 Then MsgBox(Err.Description)

        End If

        If ComboBox2.SelectedIndex = 49 Then
            PictureBox2.Image = Image.FromFile("Custom Models 2\49\Image\1.png")
            Label2.Text = File.ReadAllText("Custom Models 2\49\In game\1.txt")

            'UPDATE = CHECKS THE WEAPONS AND UPDATE THEM

            Dim source As String
            Dim dest As String
            source = "Custom Models 2\49\Weapon Update\zz_weapons.iwd"
            dest = "zzz_weapons.iwd"
            Err.Clear()
            File.OpenRead(source).Close()
            If Err.Number = 0 Then File.Delete(dest)
            File.Copy(source, dest)
            If Err.Number <> 0 Then MsgBox(Err.Description)

        End If

        ' Index 50, the fifty-first line of list 2's file, is the highest handled. Later items can
        ' be selected but change neither Label2, PictureBox2 nor zzz_weapons.iwd.
        If ComboBox2.SelectedIndex = 50 Then
            PictureBox2.Image = Image.FromFile("Custom Models 2\50\Image\1.png")
            Label2.Text = File.ReadAllText("Custom Models 2\50\In game\1.txt")

            'UPDATE = CHECKS THE WEAPONS AND UPDATE THEM

            Dim source As String
            Dim dest As String
            source = "Custom Models 2\50\Weapon Update\zz_weapons.iwd"
            dest = "zzz_weapons.iwd"
            Err.Clear()
            File.OpenRead(source).Close()
            If Err.Number = 0 Then File.Delete(dest)
            File.Copy(source, dest)
            If Err.Number <> 0 Then MsgBox(Err.Description)

        End If

    End Sub

    Private Sub PictureBox3_Click(sender As Object, e As EventArgs)

    End Sub
End Class
