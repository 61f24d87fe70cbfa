''' <summary>
''' Each test lays the stand-in game folder out in a fresh temporary folder, makes it the working
''' directory and goes through Form1 as the program runs it. Needs a display and MONO_IOMAP=all.
''' </summary>
Public Class LauncherTests
    Implements IDisposable

    ''' <summary>
    ''' Root climbs four folders up from the folder holding the test binaries; the stubs/lay script
    ''' is found under it, and Dispose makes it the working directory again.
    ''' </summary>
    Private ReadOnly Root As String = Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "..", ".."))
    ''' <summary>
    ''' A random name under the temp folder gives each test its own game folder, and xUnit builds a
    ''' new instance for each test, so no test sees files another one left.
    ''' </summary>
    Private ReadOnly GameFolder As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
    ''' <summary>
    ''' Launcher stays Nothing until Open runs, which is why Dispose checks it first.
    ''' </summary>
    Private Launcher As Form1

    Public Sub New()
        ' Both paths are wrapped in double quotes because the argument string is split on spaces.
        ' Run blocks until the script ends, so the folder is complete before it becomes the
        ' working directory.
        Run("bash", """" & Path.Combine(Root, "stubs", "lay") & """ """ & GameFolder & """")
        ' From here on, every relative path in the tests, such as "Custom Models 1/Game/Custom
        ' Models.txt", resolves inside the temporary folder.
        Directory.SetCurrentDirectory(GameFolder)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        If Launcher IsNot Nothing Then Launcher.Dispose()
        ' The working directory moves back to Root before the temporary folder is removed.
        Directory.SetCurrentDirectory(Root)
        Run("rm", "-rf """ & GameFolder & """")
    End Sub

    Private Shared Sub Run(fileName As String, arguments As String)
        ' Without shell execute, the file name runs directly, and WaitForExit makes each call
        ' finish before the next step.
        Using p As Process = Process.Start(New ProcessStartInfo(fileName, arguments) With {.UseShellExecute = False})
            p.WaitForExit()
        End Using
    End Sub

    Private Sub Open()
        ' Show runs the form's load path, which the Start tests check.
        Launcher = New Form1()
        Launcher.Show()
    End Sub

    Private Function Ctl(name As String) As Object
        ' This returns Object, so tests read Text and set SelectedIndex late-bound, without
        ' casting to the control's type.
        Return Launcher.Controls(name)
    End Function

    Private Function Items(name As String) As String()
        Return CType(Launcher.Controls(name), ComboBox).Items.Cast(Of String)().ToArray()
    End Function

    ' The stand-in pictures are plain fills, so one pixel tells them apart.
    Private Function Shown(name As String) As Color
        Return CType(CType(Launcher.Controls(name), PictureBox).Image, Bitmap).GetPixel(0, 0)
    End Function

    Private Shared Function PixelOf(path As String) As Color
        ' Using disposes the bitmap and releases the file once the pixel value has been read.
        Using picture As New Bitmap(path)
            Return picture.GetPixel(0, 0)
        End Using
    End Function

    <Fact>
    Public Sub Start_FillsBothListsTextsCaptionAndDefaultPictures()
        ' The blank second line checks that the first list keeps the file's lines exactly, empty
        ' ones included.
        File.WriteAllLines("Custom Models 1/Game/Custom Models.txt", {"Title", "", "Pack 2"})
        Open()

        Assert.Equal({"Title", "", "Pack 2"}, Items("ComboBox1"))
        Assert.Equal(File.ReadAllLines("Custom Models 2/Game/Custom Models.txt"), Items("ComboBox2"))
        Assert.Equal(File.ReadAllText("Custom Models 1/Game/Mod.txt"), Ctl("Label1").Text)
        Assert.Equal(File.ReadAllText("Custom Models 2/Game/Mod.txt"), Ctl("Label2").Text)
        Assert.Equal(File.ReadAllText("Load/Mod.txt"), Ctl("Button1").Text)
        Assert.Equal(PixelOf("Custom Models 1/Image/1.png"), Shown("PictureBox1"))
        Assert.Equal(PixelOf("Custom Models 2/Image/1.png"), Shown("PictureBox2"))
        ' Starting up installs nothing: neither archive exists in the game folder yet.
        Assert.False(File.Exists("zz_weapons.iwd"))
        Assert.False(File.Exists("zzz_weapons.iwd"))
    End Sub

    <Fact>
    Public Sub Start_ClosesTheRunningGame()
        ' A copy of sleep under the game executable's name gives a process that would live 600
        ' seconds. WaitForExit returns True only if opening the form ends it within 10 seconds.
        Run("cp", "/bin/sleep iw3mp")
        Using game As Process = Process.Start(Path.Combine(GameFolder, "iw3mp"), "600")
            Open()
            Assert.True(game.WaitForExit(10000))
        End Using
    End Sub

    <Fact>
    Public Sub PickInFirstList_ShowsAndInstallsThePack_TitleEntryKeepsIt()
        Open()
        ' Index 2 maps to the pack folder "Custom Models 1/2".
        Ctl("ComboBox1").SelectedIndex = 2
        Assert.Equal(File.ReadAllText("Custom Models 1/2/In game/1.txt"), Ctl("Label1").Text)
        Assert.Equal(PixelOf("Custom Models 1/2/Image/1.png"), Shown("PictureBox1"))
        Assert.Equal(File.ReadAllText("Custom Models 1/2/Weapon Update/zz_weapons.iwd"), File.ReadAllText("zz_weapons.iwd"))

        Ctl("ComboBox1").SelectedIndex = 1
        Assert.Equal(File.ReadAllText("Custom Models 1/1/Weapon Update/zz_weapons.iwd"), File.ReadAllText("zz_weapons.iwd"))

        ' Index 0 is the title line. It brings back the default text and picture but leaves the
        ' archive from index 1 in place.
        Ctl("ComboBox1").SelectedIndex = 0
        Assert.Equal(File.ReadAllText("Custom Models 1/Game/Mod.txt"), Ctl("Label1").Text)
        Assert.Equal(PixelOf("Custom Models 1/Image/1.png"), Shown("PictureBox1"))
        Assert.Equal(File.ReadAllText("Custom Models 1/1/Weapon Update/zz_weapons.iwd"), File.ReadAllText("zz_weapons.iwd"))
    End Sub

    <Fact>
    Public Sub PickInSecondList_ShowsAndInstallsThePackUnderItsOwnName()
        ' This earlier archive must survive, which shows the second list writes only
        ' zzz_weapons.iwd.
        File.WriteAllText("zz_weapons.iwd", "installed before")
        Open()
        Ctl("ComboBox2").SelectedIndex = 2
        Assert.Equal(File.ReadAllText("Custom Models 2/2/In game/1.txt"), Ctl("Label2").Text)
        Assert.Equal(PixelOf("Custom Models 2/2/Image/1.png"), Shown("PictureBox2"))
        Assert.Equal(File.ReadAllText("Custom Models 2/2/Weapon Update/zz_weapons.iwd"), File.ReadAllText("zzz_weapons.iwd"))
        Assert.Equal("installed before", File.ReadAllText("zz_weapons.iwd"))
    End Sub

    ' Button1_Click ends its process, so the built launcher runs as a child under the same display.
    <Fact>
    Public Sub Button_StartsTheGameShortcutAndCloses()
        Dim exe As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "WindowsApplication1.exe")
        Using child As Process = Process.Start(New ProcessStartInfo("mono", """" & exe & """") With {.UseShellExecute = False, .WorkingDirectory = GameFolder})
            ' timeout caps the wait at 20 seconds. xdotool waits until a visible window's title
            ' matches the caption exactly, since the pattern is anchored with ^ and $. Pressing
            ' Tab and then space acts on whatever control then has focus.
            Run("timeout", "20 xdotool search --sync --onlyvisible --name ""^" & File.ReadAllText("Load/Mod.txt") & "$""")
            Run("xdotool", "key Tab space")
            Assert.True(child.WaitForExit(20000))
        End Using
        Assert.True(File.Exists("game-started.txt"))
    End Sub

    <Fact>
    Public Sub Start_WithoutFirstListFileOrCaption_LoadsTheRest()
        ' With both files gone, the first list stays empty and the button has no caption, yet the
        ' pictures and the second list still load.
        File.Delete("Custom Models 1/Game/Custom Models.txt")
        File.Delete("Load/Mod.txt")
        Open()
        Assert.Empty(Items("ComboBox1"))
        Assert.Equal(PixelOf("Custom Models 1/Image/1.png"), Shown("PictureBox1"))
        Assert.Equal("", Ctl("Button1").Text)
        Assert.Equal(File.ReadAllLines("Custom Models 2/Game/Custom Models.txt"), Items("ComboBox2"))
    End Sub

    ' The message box is modal, so a timer started before the pick counts and closes it.
    <Fact>
    Public Sub PickPackWithoutArchive_KeepsTheInstalledOneAndSaysSo()
        Open()
        Ctl("ComboBox1").SelectedIndex = 1
        ' Pack 1 is installed first, and then pack 2 loses its archive, so picking pack 2 has
        ' nothing to copy.
        File.Delete("Custom Models 1/2/Weapon Update/zz_weapons.iwd")
        Dim messages As Integer = 0
        Using closer As New Timer() With {.Interval = 100}
            ' Timer ticks are handled by the message box's modal loop while setting SelectedIndex
            ' is blocked. Each tick closes and counts every open form except Launcher.
            AddHandler closer.Tick, Sub()
                                        For Each message As Form In Application.OpenForms.Cast(Of Form)().Where(Function(f) f IsNot Launcher).ToArray()
                                            messages += 1
                                            message.Close()
                                        Next
                                    End Sub
            closer.Start()
            Ctl("ComboBox1").SelectedIndex = 2
        End Using
        Assert.Equal(1, messages)
        Assert.Equal(File.ReadAllText("Custom Models 1/1/Weapon Update/zz_weapons.iwd"), File.ReadAllText("zz_weapons.iwd"))
    End Sub

    <Fact>
    Public Sub PickEntryPastFifty_ChangesNothing()
        ' Entries 0 to 51 are written, and folder 51 gets a real archive, so nothing happening at
        ' index 51 comes from the index itself, not from a missing file.
        File.WriteAllLines("Custom Models 1/Game/Custom Models.txt", Enumerable.Range(0, 52).Select(Function(i) "Entry " & i))
        Directory.CreateDirectory("Custom Models 1/51/Weapon Update")
        File.Copy("Custom Models 1/1/Weapon Update/zz_weapons.iwd", "Custom Models 1/51/Weapon Update/zz_weapons.iwd")
        Open()
        Ctl("ComboBox1").SelectedIndex = 51
        Assert.Equal(File.ReadAllText("Custom Models 1/Game/Mod.txt"), Ctl("Label1").Text)
        Assert.False(File.Exists("zz_weapons.iwd"))
    End Sub
End Class
