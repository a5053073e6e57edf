Imports System.IO

Public Class Form1

    ''' <summary>
    ''' Extracts each archive of the chosen type in TextBox1's folder into TextBox2's folder by
    ''' running the bundled extractor once per archive.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim archiveType As String
        ' unrar.exe and 7z.exe must sit in the program's own startup folder.
        Dim startupFolder = Application.StartupPath
        Dim archiveFolder As String
        archiveFolder = TextBox1.Text
        Dim targetFolder = TextBox2.Text

        If archiveFolder = "" Or targetFolder = "" Then
            MsgBox("不能为空！", , "错误")
            Exit Sub
        ElseIf archiveFolder = "" And targetFolder = "" Then
            MsgBox("不能为空！", , "错误")
            Exit Sub
        End If
        If Not Directory.Exists(archiveFolder) Then
            MsgBox("文件夹不存在！", , "错误")
            Exit Sub
        End If

        ' If no radio button is checked, archiveType stays Nothing, so none of the three branches
        ' below match and nothing is extracted.
        If RadioButton1.Checked Then archiveType = "RAR"
        If RadioButton2.Checked Then archiveType = "ZIP"
        If RadioButton3.Checked Then archiveType = "7Z"

        If archiveType = "RAR" Then
            Dim di As New DirectoryInfo(archiveFolder)
            ' Only the top level of the folder is searched.
            Dim ds = di.GetFiles("*.rar")
            For Each d As FileInfo In ds
                ' Shell waits for unrar to exit before the next archive starts, so the form stays
                ' blocked until all finish; -ad appends each archive's name to the target, giving
                ' every archive its own subfolder.
                Shell("""" + startupFolder + "\unrar.exe"" x -y """ + d.FullName + """ -ad """ + targetFolder + """", vbMinimizedFocus, True)
            Next

        End If
        If archiveType = "ZIP" Then
            Dim di As New DirectoryInfo(archiveFolder)
            Dim ds = di.GetFiles("*.zip")
            ' Every ZIP extracts straight into the same target folder, and -y answers yes to
            ' overwrite prompts, so a later archive replaces same-named files.
            For Each d As FileInfo In ds
                ' 7z needs the output folder directly after -o, with no space.
                Shell("""" + startupFolder + "\7z.exe"" x -y """ + d.FullName + """ -o""" + targetFolder + """", vbMinimizedFocus, True)
            Next
        End If

        If archiveType = "7Z" Then
            Dim di As New DirectoryInfo(archiveFolder)
            Dim ds = di.GetFiles("*.7z")
            For Each d As FileInfo In ds
                ' This is the same 7z.exe command as the ZIP branch, because 7z.exe reads both
                ' formats.
                Shell("""" + startupFolder + "\7z.exe"" x -y """ + d.FullName + """ -o""" + targetFolder + """", vbMinimizedFocus, True)
            Next
        End If

    End Sub

End Class
