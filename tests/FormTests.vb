' Each test shows the real form in a new temporary folder made current, as the program starts
' in the folder that holds its data files.
Public Class FormTests
    Implements IDisposable

    ''' <summary>
    ''' A random name under the temp folder gives each test, which xUnit runs on a fresh instance,
    ''' its own empty data folder.
    ''' </summary>
    Private ReadOnly dir As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
    ''' <summary>
    ''' Captured before the constructor changes folder, so Dispose can go back to where the run
    ''' started.
    ''' </summary>
    Private ReadOnly startDir As String = CurDir()
    Private ReadOnly forms As New List(Of Form)

    Public Sub New()
        Directory.CreateDirectory(dir)
        ' The form reads and writes its data files by bare name, so making this folder current
        ' points it at the files each test writes.
        ChDir(dir)
    End Sub

    ' A form with unsaved edits would ask to save on Close, so every form is disposed instead.
    Public Sub Dispose() Implements IDisposable.Dispose
        For Each f As Form In forms
            f.Dispose()
        Next
        ' The start folder is made current again before the temp folder and everything the tests
        ' wrote in it are deleted.
        ChDir(startDir)
        Directory.Delete(dir, True)
    End Sub

    Private Function OpenForm() As Form
        Dim f As New frmSelStartup
        ' Kept in forms so Answer can tell the test's own forms apart from message boxes, and so
        ' Dispose can dispose them.
        forms.Add(f)
        f.Show()
        Return f
    End Function

    Private Sub WriteFile(ByVal name As String, ByVal text As String)
        File.WriteAllText(Path.Combine(dir, name), text)
    End Sub

    Private Sub Script(ByVal name As String, ByVal body As String)
        Dim file As String = Path.Combine(dir, name)
        Directory.CreateDirectory(Path.GetDirectoryName(file))
        ' The path is already rooted, so Path.Combine in WriteFile returns it as is; the shebang
        ' line and LF line ends let the shell run the script.
        WriteFile(file, "#!/bin/sh" & vbLf & body & vbLf)
        Process.Start("chmod", "+x """ & file & """").WaitForExit()
    End Sub

    ' Runs the action, answering No to each message box that it shows, and returns their count.
    Private Function Answer(ByVal action As Action) As Integer
        Dim count As Integer = 0
        ' This is a Windows Forms timer, so it ticks on the UI thread; it still ticks while a
        ' modal message box runs its own message loop, which is what lets it close boxes shown by
        ' action.
        Using timer As New Timer With {.Interval = 200}
            AddHandler timer.Tick, Sub()
                                       For Each box As Form In Application.OpenForms.Cast(Of Form)().Where(Function(o) Not forms.Contains(o)).ToList()
                                           ' Setting DialogResult closes the modal box, which then
                                           ' returns No to the code that showed it.
                                           box.DialogResult = DialogResult.No
                                           count += 1
                                       Next
                                   End Sub
            timer.Start()
            action()
        End Using
        Return count
    End Function

    <Fact>
    Public Sub LoadFillsRowsSelectionAndAutoStart()
        ' Rows are flag, program path and model text, then a line with the selected row and the
        ' auto-start flag; the #TRUE# row and the 1 both pick the second row, rdbtnSTsel2.
        WriteFile("Startup.dat", "#FALSE#,"" "",""one""" & vbCrLf & "#TRUE#,""C:\apps\two.exe"",""two""" & vbCrLf &
                  "#FALSE#,"" "",""""" & vbCrLf & "1,#TRUE#" & vbCrLf)
        Dim f As Form = OpenForm()

        Assert.Equal("one", f.Controls("txtModel1").Text)
        Assert.Equal("C:\apps\two.exe", f.Controls("txtApl2").Text)
        Assert.True(CType(f.Controls("rdbtnSTsel2"), RadioButton).Checked)
        Assert.False(CType(f.Controls("rdbtnSTsel1"), RadioButton).Checked)
        Assert.True(CType(f.Controls("chbStartup"), CheckBox).Checked)
    End Sub

    <Fact>
    Public Sub LoadFallsBackToBackupFile()
        ' No Startup.dat exists, so everything the form shows must come from this backup, where 2
        ' picks the third row.
        WriteFile("StartupBk.dat", "#FALSE#,"" "",""""" & vbCrLf & "#FALSE#,"" "",""""" & vbCrLf &
                  "#TRUE#,""C:\backup.exe"",""from backup""" & vbCrLf & "2,#FALSE#" & vbCrLf)
        Dim f As Form = OpenForm()

        Assert.Equal("from backup", f.Controls("txtModel3").Text)
        Assert.Equal("C:\backup.exe", f.Controls("txtApl3").Text)
        Assert.True(CType(f.Controls("rdbtnSTsel3"), RadioButton).Checked)
        Assert.False(CType(f.Controls("chbStartup"), CheckBox).Checked)
    End Sub

    ''' <summary>
    ''' All rows are unflagged and 255 matches no row, so no button is selected.
    ''' </summary>
    Private Const NoSelection As String = "#FALSE#,"" "",""""" & vbCrLf & "#FALSE#,"" "",""""" & vbCrLf &
                                          "#FALSE#,"" "",""""" & vbCrLf & "255,#FALSE#" & vbCrLf

    <Fact>
    Public Sub SaveWritesBothFilesThatLoadBackAndNothingWithoutSelection()
        WriteFile("Startup.dat", NoSelection)
        Dim f As Form = OpenForm()
        f.Controls("txtModel1").Text = "edited"
        ' Saving with no row selected shows one box and writes nothing: Startup.dat stays as
        ' written and no backup appears.
        Assert.Equal(1, Answer(Sub() CType(f.Controls("btnSave"), Button).PerformClick()))
        Assert.Equal(NoSelection, File.ReadAllText(Path.Combine(dir, "Startup.dat")))
        Assert.False(File.Exists(Path.Combine(dir, "StartupBk.dat")))
        ' The unsaved edit makes Close ask once, and No lets the form close.
        Assert.Equal(1, Answer(Sub() f.Close()))

        f = OpenForm()
        f.Controls("txtModel1").Text = "edited"

        f.Controls("txtApl2").Text = "C:\apps\two.exe"
        CType(f.Controls("rdbtnSTsel2"), RadioButton).Checked = True
        ' This click is not wrapped in Answer, so saving with a row selected must show no message
        ' box.
        CType(f.Controls("btnSave"), Button).PerformClick()
        Assert.Equal(File.ReadAllText(Path.Combine(dir, "Startup.dat")), File.ReadAllText(Path.Combine(dir, "StartupBk.dat")))

        Dim loaded As Form = OpenForm()
        Assert.Equal("edited", loaded.Controls("txtModel1").Text)
        Assert.Equal("C:\apps\two.exe", loaded.Controls("txtApl2").Text)
        Assert.True(CType(loaded.Controls("rdbtnSTsel2"), RadioButton).Checked)
    End Sub

    <Fact>
    Public Sub StartSelectedRunsPickedProgramInItsFolderAndWaits()
        Script("app/run.sh", "sleep 1; pwd > ../mark")
        WriteFile("Startup.dat", NoSelection)
        Dim f As Form = OpenForm()
        f.Controls("txtApl1").Text = dir & "/app\run.sh"
        f.Controls("txtApl2").Text = ""
        CType(f.Controls("rdbtnSTsel2"), RadioButton).Checked = True
        CType(f.Controls("btnStart"), Button).PerformClick()
        ' Row 2 has an empty path, so starting it must run nothing.
        Assert.False(File.Exists(Path.Combine(dir, "mark")))

        CType(f.Controls("rdbtnSTsel1"), RadioButton).Checked = True
        CType(f.Controls("btnStart"), Button).PerformClick()
        ' The script sleeps one second before writing mark, so finding mark right after the click
        ' shows Start waited; pwd shows the program ran in its own folder.
        Assert.Equal(Path.Combine(dir, "app"), File.ReadAllText(Path.Combine(dir, "mark")).Trim())
        Assert.Contains("/app\run.sh", File.ReadAllText(Path.Combine(dir, "Startup.dat")))
        Assert.True(f.Visible)
    End Sub

    <Fact>
    Public Sub AutoStartWithArgumentOneRunsPickedProgram()
        Script("app/run.sh", "pwd > ../mark")
        WriteFile("Startup.dat", "#TRUE#,""" & dir & "/app\run.sh"",""""" & vbCrLf & "#FALSE#,"" "",""""" & vbCrLf &
                  "#FALSE#,"" "",""""" & vbCrLf & "0,#TRUE#" & vbCrLf)
        Dim mark As String = Path.Combine(dir, "mark")
        Dim watch As Stopwatch = Stopwatch.StartNew()

        ' The child process inherits this folder as current, so it reads the Startup.dat above,
        ' where 0 picks the first row and auto-start is on.
        Using child As Process = Process.Start("mono", """" & New Uri(GetType(frmSelStartup).Assembly.CodeBase).LocalPath & """ 1")
            While Not File.Exists(mark) AndAlso watch.Elapsed.TotalSeconds < 30
                Threading.Thread.Sleep(100)
            End While
            If Not child.HasExited Then
                child.Kill()
            End If
            child.WaitForExit()
        End Using
        Assert.True(File.Exists(mark))
    End Sub

    <Fact>
    Public Sub ShowHelpRunsWordpadWithManualAndReturnsToStartFolder()
        WriteFile("StUpSel取扱説明.rtf", "{\rtf1 manual}")
        ' Under the current folder, this script stands at WordPad's Windows path once separators
        ' are swapped, and it records its first argument in arg.
        Script("C:/Program Files/Windows NT/Accessories/wordpad", "echo ""$1"" > """ & dir & "/arg""")
        WriteFile("Startup.dat", NoSelection)
        Dim f As Form = OpenForm()
        f.ContextMenuStrip.Items("ShowHelpHToolStripMenuItem").PerformClick()

        Assert.Equal(Path.Combine(dir, "StUpSel取扱説明.rtf"), File.ReadAllText(Path.Combine(dir, "arg")).Trim())
        ' Showing help must leave the start folder current.
        Assert.Equal(dir, CurDir())
    End Sub

End Class
