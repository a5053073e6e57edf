Imports System.Diagnostics
Imports System.IO
Imports System.Windows.Forms
Imports Xunit

''' <summary>
''' Each test builds fresh temp folders, fills them with archives, drives Form1 through Click and
''' then checks what landed in the target folder or which dialog appeared.
''' </summary>
Public Class JobTests

    Private ReadOnly Here As String = AppDomain.CurrentDomain.BaseDirectory
    ''' <summary>
    ''' Climbs four levels up from the test output folder to reach the project root, where the stubs
    ''' and tests/data folders are looked up.
    ''' </summary>
    Private ReadOnly Project As String = Path.Combine(Here, "..", "..", "..", "..")

    ' The name holds a space, as a user's folder may.
    Private Function NewFolder() As String
        ' The random part gives each call its own folder, so tests don't see each other's files;
        ' nothing here deletes these folders afterwards.
        Dim folder = Path.Combine(Path.GetTempPath(), "job " & Path.GetRandomFileName())
        Directory.CreateDirectory(folder)
        Return folder
    End Function

    ' Makes an archive with Debian's 7z from name=text pairs; a name may hold a subfolder.
    Private Sub Make7z(archive As String, ParamArray files As String())
        Dim content = NewFolder()
        For Each pair In files
            ' The text must not hold "=", since only the piece before a second one would be
            ' written.
            Dim parts = pair.Split("="c)
            Dim entry = Path.Combine(content, parts(0))
            ' For "sub/b.txt" this creates the "sub" folder first, so the archive keeps that
            ' subfolder as part of the entry path.
            Directory.CreateDirectory(Path.GetDirectoryName(entry))
            File.WriteAllText(entry, parts(1))
        Next
        ' Adding "." from inside the content folder stores entries by relative path, such as
        ' sub/b.txt, not by absolute path.
        Using p = Process.Start(New ProcessStartInfo("7z", "a """ & archive & """ .") With {.WorkingDirectory = content, .UseShellExecute = False, .RedirectStandardOutput = True})
            ' Output is read to the end before waiting, so a full output pipe cannot block 7z and
            ' hang WaitForExit.
            p.StandardOutput.ReadToEnd()
            p.WaitForExit()
        End Using
    End Sub

    ' Fills Form1 as a user would and clicks 给我解！; the stand-ins go beside the test host first.
    Private Sub Click(choice As String, archives As String, target As String)
        For Each stub In {"7z.exe", "unrar.exe"}
            ' Overwrite is on because every test copies the same files to the same place.
            File.Copy(Path.Combine(Project, "stubs", stub), Path.Combine(Application.StartupPath, stub), True)
        Next
        Using form As New 自动解压缩工具.Form1
            form.Show()
            form.Controls("TextBox1").Text = archives
            form.Controls("TextBox2").Text = target
            CType(form.Controls(choice), RadioButton).Checked = True
            ' The form is disposed when the Using block ends, so the tests expect the extraction
            ' to be finished by the time PerformClick returns.
            CType(form.Controls("Button1"), Button).PerformClick()
        End Using
    End Sub

    <Fact>
    Public Sub ProgramStartsAndStaysOpen()
        Using p = Process.Start(New ProcessStartInfo("mono", """" & Path.Combine(Here, "part.exe") & """") With {.UseShellExecute = False})
            ' Passes only if the program is still running after four seconds; it is then killed so
            ' it does not outlive the test.
            Dim exited = p.WaitForExit(4000)
            If Not exited Then p.Kill()
            Assert.False(exited)
        End Using
    End Sub

    <Theory>
    <InlineData("RadioButton2", "zip")>
    <InlineData("RadioButton3", "7z")>
    Public Sub ChosenArchivesLandInTargetAndRarIsLeft(choice As String, extension As String)
        Dim archives = NewFolder(), target = NewFolder()
        Make7z(Path.Combine(archives, "a." & extension), "a.txt=first")
        Make7z(Path.Combine(archives, "b." & extension), "sub/b.txt=second")
        ' A rar file sits beside the chosen type to check that the zip and 7z choices leave it
        ' alone.
        File.Copy(Path.Combine(Project, "tests", "data", "one.rar"), Path.Combine(archives, "one.rar"))
        Click(choice, archives, target)
        Assert.Equal("first", File.ReadAllText(Path.Combine(target, "a.txt")))
        Assert.Equal("second", File.ReadAllText(Path.Combine(target, "sub", "b.txt")))
        Assert.False(File.Exists(Path.Combine(target, "one.txt")))
        Assert.False(Directory.Exists(Path.Combine(target, "one")))
    End Sub

    <Fact>
    Public Sub RarArchivesLandInFoldersNamedAfterThem()
        Dim archives = NewFolder(), target = NewFolder()
        For Each rar In {"one.rar", "two.rar"}
            File.Copy(Path.Combine(Project, "tests", "data", rar), Path.Combine(archives, rar))
        Next
        Click("RadioButton1", archives, target)
        Assert.Equal("hello", File.ReadAllText(Path.Combine(target, "one", "one.txt")))
        ' The inner sub folder of two.rar is kept beneath the folder named after the archive.
        Assert.Equal("world", File.ReadAllText(Path.Combine(target, "two", "sub", "two.txt")))
    End Sub

    <Theory>
    <InlineData("", "")>
    <InlineData("missing", "target")>
    Public Sub EmptyTargetOrMissingArchiveFolderShowsError(archives As String, target As String)
        Dim title As String = Nothing
        ' A Windows Forms timer ticks on the UI thread, so it can still fire and close a modal
        ' dialog that the click opens.
        Using timer As New Timer With {.Interval = 500}
            AddHandler timer.Tick, Sub()
                                       For Each box As Form In Application.OpenForms
                                           ' The first open form that is not Form1 is taken to be
                                           ' the dialog, and its title is recorded.
                                           If TypeOf box IsNot 自动解压缩工具.Form1 Then
                                               title = box.Text
                                               box.Close()
                                               timer.Stop()
                                               Exit For
                                           End If
                                       Next
                                   End Sub
            timer.Start()
            ' With "" the archive folder is the new, existing folder and the target is empty; with
            ' "missing" the archive folder was never created.
            Click("RadioButton2", Path.Combine(NewFolder(), archives), target)
        End Using
        ' The title stays Nothing if no other form appeared before the click returned.
        Assert.Equal("错误", title)
    End Sub

End Class
