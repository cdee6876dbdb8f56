''' <summary>
''' Keeps up to three application paths with model texts, lets the user pick one with a radio button
''' and launches it, hiding this form until the launched program exits. On load the control arrays
''' are built and settings are read from Startup.dat in the current directory, falling back to
''' StartupBk.dat. When the command line argument is "1" and the saved startup flag is set, the
''' selected program starts at once. User edits raise a dirty flag that Save, Start Selected and
''' closing the form turn into writes of both data files. OrgFlg stays True during loading, so
''' handlers fired while controls are filled do not count as edits.
''' </summary>
Public Class frmSelStartup
    Public rdbtnSTsel() As RadioButton
    Public txtApl() As TextBox
    Public btnSetExe() As Button
    Public txtModel() As TextBox
    Const NUM As Integer = 3
    Dim STsel As Integer
    Dim DirMain As String
    Dim FileStartup As String
    Dim FileStartBk As String


    ''' <summary>
    ''' True only while the form loads; handlers check it so values filled in by GetStartup do not
    ''' set XEDITF, and SaveStartup writes nothing while it is set.
    ''' </summary>
    Dim OrgFlg As Boolean = True
    Dim DoSTupF As Boolean = False
    ''' <summary>
    ''' Dirty flag: set by user edits after loading and cleared after Save or Start Selected when a
    ''' row is selected.
    ''' </summary>
    Dim XEDITF As Boolean = False

    Private Sub frmSelStartup_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Call SetControlArrays()
        DirMain = GetDirMain()
        FileStartup = DirMain & "\Startup.dat"
        FileStartBk = DirMain & "\StartupBk.dat"

        ' GetStartup needs the control arrays and file paths set up above, so this order must
        ' stay.
        Call GetStartup()

        chbStartup.Text = "  When this PC is starting up, " & vbCrLf & _
                          "     this software start the one that was used yesterday(or Just before)."

        OrgFlg = False

        ' Auto-launch needs both the argument "1" and the startup check box state loaded from the
        ' data file.
        If Trim(Command()) = "1" Then
            If DoSTupF Then
                Call ExecuteApplication()
            End If
        End If

    End Sub

    Private Sub frmSelStartup_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Dim ans As MsgBoxResult
        Dim msg As String

        If XEDITF Then
            msg = "Would you like to save this data ?"
            ans = MsgBox(msg, MsgBoxStyle.YesNo + MsgBoxStyle.Question, Me.Text)
            ' With a Yes/No box, any answer other than No is Yes, so that answer saves.
            If ans <> MsgBoxResult.No Then
                Call SaveStartup()
                XEDITF = False
            End If
        End If
    End Sub

    Private Sub SetControlArrays()
        ' Static keeps its value across calls, so the arrays are built only once even if this is
        ' called again.
        Static flag As Boolean
        If flag Then
            Exit Sub
        End If

        rdbtnSTsel = New RadioButton() {rdbtnSTsel1, rdbtnSTsel2, rdbtnSTsel3}

        txtApl = New TextBox() {txtApl1, txtApl2, txtApl3}
        btnSetExe = New Button() {btnSetExe1, btnSetExe2, btnSetExe3}

        txtModel = New TextBox() {txtModel1, txtModel2, txtModel3}

        flag = True

    End Sub

    Private Sub btnStart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStart.Click
        Call SaveStartup()
        If STsel < NUM Then XEDITF = False

        Call ExecuteApplication()

    End Sub

    Private Sub ExecuteApplication()
        Dim i As Integer, wk As String = "/"

        ' Loaded data could mark more than one row checked; the loop keeps the path of the last
        ' checked row.
        For i = 0 To 2
            If rdbtnSTsel(i).Checked Then
                wk = txtApl(i).Text
            End If
        Next i

        ' "/" remains when no radio button is checked, so nothing is launched then or when the
        ' path box is empty.
        If wk = "/" Or wk = "" Then
            Exit Sub
        End If
        Me.Visible = False
        On Error GoTo Err1
        ' The working directory becomes the program's own folder, e.g. "C:\Tools\app.exe" gives
        ' "C:\Tools"; a path with no backslash makes Mid fail and goes to Err1.
        ChDir(Mid(wk, 1, InStrRev(wk, "\") - 1))
        With CreateObject("WScript.Shell")
            ' The path is quoted so spaces survive; the final True makes Run wait until the
            ' program exits, which keeps this form hidden until then.
            .Run("""" & wk & """", AppWinStyle.NormalFocus, True)
        End With

Ret01:
        Me.Visible = True
        On Error GoTo 0
        Exit Sub

Err1:
        MsgBox("There is not Seleced Application !")
        Resume Ret01

    End Sub

    Private Sub ShowHelpHToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ShowHelpHToolStripMenuItem.Click
        Dim wk As String

        wk = "\StUpSel取扱説明.rtf"
        ' The fixed folder lets the bare "wordpad" command resolve; DirMain is restored afterwards
        ' at Ret01.
        ChDir("C:\Program Files\Windows NT\Accessories")
        wk = "wordpad """ & DirMain & wk & """"

        On Error GoTo Err1

        With CreateObject("WScript.Shell")
            .Run(wk, AppWinStyle.NormalFocus, True)
        End With

Ret01:
        On Error GoTo 0
        ChDir(DirMain)
        Exit Sub

Err1:
        MsgBox("There is not Seleced Application !")
        Resume Ret01

    End Sub

    Private Function GetDirMain() As String

        ' The data files live in whatever directory is current at load time; later ChDir calls do
        ' not move them because DirMain is captured once.
        Return CurDir()

    End Function

    Private Sub btnSetExe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSetExe1.Click, btnSetExe2.Click, btnSetExe3.Click
        Dim btn As Button = CType(sender, Button)
        ' Each button's Tag holds its row index 0 to 2, converted implicitly to index txtApl.
        Dim no As Integer = btn.Tag
        Dim res As DialogResult = OpenFileDialog1.ShowDialog

        If res = DialogResult.OK Then
            txtApl(no).Text = OpenFileDialog1.FileName
            If OrgFlg = False Then
                XEDITF = True
            End If
        End If

    End Sub

    Private Sub rdbtnSTsel_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdbtnSTsel1.CheckedChanged, rdbtnSTsel2.CheckedChanged, rdbtnSTsel3.CheckedChanged

        If OrgFlg = False Then
            XEDITF = True
        End If

    End Sub

    Private Sub chbStartup_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chbStartup.CheckedChanged
        If chbStartup.Checked Then
            DoSTupF = True
        Else
            DoSTupF = False
        End If

        If OrgFlg = False Then
            XEDITF = True
        End If
    End Sub

    Private Sub txtModel_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtModel1.TextChanged, txtModel2.TextChanged, txtModel3.TextChanged
        If OrgFlg = False Then
            XEDITF = True
        End If
    End Sub


    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Call SaveStartup()
        If STsel < NUM Then XEDITF = False
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' End stops the whole process after Close has run FormClosing and its save prompt.
        Me.Close()
        End
    End Sub

    Private Sub SaveStartup()
        Dim i As Int16
        Dim flno As Int16
        Dim wk As String
        If OrgFlg Then Exit Sub

        ' 255 means no row is selected. In that case a message says so and nothing is written, so
        ' the files are never saved without a selection; Save and Start Selected keep the edits marked.
        STsel = 255
        ' Example: if only the second button is checked, STsel becomes 1; if none is, it stays
        ' 255.
        For i = 0 To 2
            If rdbtnSTsel(i).Checked Then
                STsel = i
            End If
        Next i

        '間違った処理をしないよう、エラーとする
        If STsel >= NUM Then
            MsgBox("Not saved: no application is selected !")
            Exit Sub
        End If
        On Error GoTo Err1
        flno = FreeFile()
        ' Output mode replaces the file; each row is written as checked state, path and model
        ' text, then a final line with STsel and DoSTupF, the order GetStartup reads back.
        FileOpen(flno, FileStartup, OpenMode.Output)
        For i = 0 To 2
            wk = Trim(txtApl(i).Text)
            ' An empty path is stored as a single space.
            If wk = "" Then
                wk = " "
            End If
            WriteLine(flno, rdbtnSTsel(i).Checked, wk, txtModel(i).Text)
        Next i
        WriteLine(flno, STsel, DoSTupF)
        FileClose(flno)

        flno = FreeFile()
        ' A second copy with identical content; GetStartup falls back to it when the main file
        ' cannot be read.
        FileOpen(flno, FileStartBk, OpenMode.Output)
        For i = 0 To 2
            wk = Trim(txtApl(i).Text)
            If wk = "" Then
                wk = " "
            End If
            WriteLine(flno, rdbtnSTsel(i).Checked, wk, txtModel(i).Text)
        Next i
        WriteLine(flno, STsel, DoSTupF)

Ret06:
        FileClose(flno)
        On Error GoTo 0
        Exit Sub

Err1:
        MsgBox("Open Startup Data Error for Output!")
        Resume Ret06

    End Sub

    Sub GetStartup()
        Dim flno As Int16
        Dim i As Int16
        Dim ErrCnt As Int16

        On Error GoTo Err1
        ' The GetAttr result is discarded; the call only raises an error when the file is missing,
        ' jumping to Err1 before anything is opened.
        flno = GetAttr(FileStartup)

        flno = FreeFile()

        ErrCnt = 0
        FileOpen(flno, FileStartup, OpenMode.Input)
        For i = 0 To 2
            Input(flno, rdbtnSTsel(i).Checked)
            Input(flno, txtApl(i).Text)
            Input(flno, txtModel(i).Text)
        Next i
        Input(flno, STsel)
        Input(flno, DoSTupF)
        If DoSTupF Then
            chbStartup.Checked = True
        Else
            chbStartup.Checked = False
        End If

Ret01:
        FileClose(flno)

        If ErrCnt = 1 Then
            flno = GetAttr(FileStartBk)
            flno = FreeFile()
            FileOpen(flno, FileStartBk, OpenMode.Input)
            For i = 0 To 2
                Input(flno, rdbtnSTsel(i).Checked)
                Input(flno, txtApl(i).Text)
                Input(flno, txtModel(i).Text)
            Next i
            Input(flno, STsel)
            Input(flno, DoSTupF)
            If DoSTupF Then
                chbStartup.Checked = True
            Else
                chbStartup.Checked = False
            End If

            ' Data read from the backup is marked edited, so closing the form offers to save it
            ' back to the main file.
            XEDITF = True

        End If
        On Error GoTo 0
        FileClose(flno)


        Exit Sub

Err1:
        If ErrCnt = 1 Then
            MsgBox("Open Startup Data Error for Input!" & vbCrLf & DirMain)
        End If
        ' The first failure sets ErrCnt to 1 so Ret01 retries with the backup file; a failure
        ' there shows the message and sets it to 2, which skips the retry.
        ErrCnt += 1
        Resume Ret01
    End Sub

End Class
