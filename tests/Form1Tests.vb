<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Public Class Form1Tests
    Implements IDisposable

    ''' <summary>
    ''' The folder name gets a fresh GUID and contains a space, so the expected batch commands below
    ''' check paths that must be wrapped in quotes.
    ''' </summary>
    Private ReadOnly strDir As String = Path.Combine(Path.GetTempPath(), "gps data " & Guid.NewGuid().ToString("N"))
    ''' <summary>
    ''' xUnit builds a new instance of this class for each test, so every test starts with its own
    ''' form and its own empty folder.
    ''' </summary>
    Private ReadOnly frmMain As New Form1

    Public Sub New()
        ' The "sub" folder holds the file that only the subfolder search may find.
        Directory.CreateDirectory(Path.Combine(strDir, "sub"))
        ' The form is shown because PerformClick fires nothing on a control that cannot be
        ' selected, and a hidden form's buttons cannot be.
        frmMain.Show()
    End Sub

    ''' <summary>
    ''' This runs after each test and removes the folder together with every file and batch file the
    ''' test wrote.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        frmMain.Dispose()
        Directory.Delete(strDir, True)
    End Sub

    ''' <summary>
    ''' The given year becomes the file's creation date, 1 June of that year; for example, 2019
    ''' leads to the "19" extensions expected later.
    ''' </summary>
    Private Function MakeFile(ByVal strName As String, ByVal intYear As Integer) As String
        Dim strFile As String = Path.Combine(strDir, strName)
        File.WriteAllText(strFile, "")
        ' Mono gives the earlier of a file's change and write times as its creation time.
        File.SetLastWriteTime(strFile, New Date(intYear, 6, 1))
        Return strFile
    End Function

    ' Answers the next modal dialog with its accept button, once the click has opened it.
    Private Sub AnswerDialog()
        ' Clicking a button that opens a modal dialog blocks until the dialog closes, but the
        ' dialog's own message loop still raises this timer's Tick. The timer is disposed before
        ' the accept click so that it answers only one dialog.
        Dim tmrAnswer As New Timer With {.Interval = 200}
        AddHandler tmrAnswer.Tick, Sub(ByVal sender As Object, ByVal e As EventArgs)
                                       For Each frmOpen As Form In Application.OpenForms
                                           If frmOpen.Modal AndAlso frmOpen.AcceptButton IsNot Nothing Then
                                               tmrAnswer.Dispose()
                                               frmOpen.AcceptButton.PerformClick()
                                               Exit For
                                           End If
                                       Next
                                   End Sub
        tmrAnswer.Start()
    End Sub

    Private Sub GetFiles()
        frmMain.txtDirStart.Text = strDir
        frmMain.cmdGetFiles.PerformClick()
    End Sub

    Private Function ListedFiles() As String()
        ' The names are sorted so the assertions do not depend on the order in which the form
        ' lists them.
        Return frmMain.lbFiles.Items.Cast(Of String)().OrderBy(Function(strItem) strItem).ToArray()
    End Function

    <Fact>
    Public Sub StartOpensTheMainWindowAndStaysUp()
        Using prcApp As Process = Process.Start("mono", """" & GetType(Form1).Assembly.Location & """")
            ' If the process ends within five seconds, the test fails; otherwise it is killed so
            ' it does not outlive the test.
            Dim blnEnded As Boolean = prcApp.WaitForExit(5000)
            If Not blnEnded Then prcApp.Kill()
            Assert.False(blnEnded)
        End Using
    End Sub

    <Fact>
    Public Sub GetFolderPutsTheChosenFolderInTheStartingDirectory()
        ' Preset so that accepting the dialog returns the test folder.
        frmMain.FolderBrowserDialog1.SelectedPath = strDir
        AnswerDialog()
        frmMain.cmdGetFolder.PerformClick()
        Assert.Equal(strDir, frmMain.txtDirStart.Text)
    End Sub

    <Fact>
    Public Sub GetFilesListsTheM00FilesAndThoseOfSubfoldersWhenAsked()
        Dim strA As String = MakeFile("a.m00", 2019)
        Dim strB As String = MakeFile("b.m00", 2019)
        Dim strC As String = MakeFile(Path.Combine("sub", "c.m00"), 2019)
        MakeFile("notes.txt", 2019)
        GetFiles()
        ' notes.txt is never listed, and c.m00 appears only after the subfolder box is checked.
        Assert.Equal({strA, strB}, ListedFiles())
        Assert.True(frmMain.cmdProcess.Enabled)
        frmMain.chkSubDirs.Checked = True
        frmMain.cmdGetFiles.PerformClick()
        Assert.Equal({strA, strB, strC}, ListedFiles())
    End Sub

    <Fact>
    Public Sub GetFilesSaysNoneWereFound()
        MakeFile("notes.txt", 2019)
        GetFiles()
        Assert.Equal({"No Files found:", "Search Dir: " & strDir}, frmMain.lbFiles.Items.Cast(Of String)())
        Assert.False(frmMain.cmdProcess.Enabled)
        Dim strMissing As String = Path.Combine(strDir, "missing")
        frmMain.txtDirStart.Text = strMissing
        frmMain.cmdGetFiles.PerformClick()
        ' A folder that does not exist gives the same two-line message as one with no matching
        ' files.
        Assert.Equal({"No Files found:", "Search Dir: " & strMissing}, frmMain.lbFiles.Items.Cast(Of String)())
    End Sub

    <Fact>
    Public Sub ProcessFilesWritesTheTeqcAndZipCommands()
        MakeFile("a.m00", 2019)
        MakeFile("b.m00", 2021)
        GetFiles()
        frmMain.cmdProcess.PerformClick()
        ' The header lines come first, then one command per listed file, in list order. For a.m00,
        ' dated 2019, the command reads teqc -lei mdb +nav "<dir>\a.19n","<dir>\a.19g"
        ' "<dir>\a.m00" > "<dir>\a.19o".
        Dim strProc As New List(Of String) From {"Rem -- Looking for teqc.exe & zipit.exe to be in same directory as batch file", "Rem -- IMPORTANT!!", "Rem --"}
        Dim strZip As New List(Of String) From {"CLS", "Rem - Teqc process complete - Time to zip everything", "Pause"}
        For Each strFile As String In frmMain.lbFiles.Items
            Dim strLeft As String = Path.Combine(strDir, Path.GetFileNameWithoutExtension(strFile))
            Dim strYear As String = If(strFile.EndsWith("a.m00"), "19", "21")
            strProc.Add(String.Format("teqc -lei mdb +nav ""{0}.{1}n"",""{0}.{1}g"" ""{2}"" > ""{0}.{1}o""", strLeft, strYear, strFile))
            strZip.Add(String.Format("zipit ""{0}.{1}o""", strLeft, strYear))
        Next
        ' Blank lines are dropped, so spacing in the boxes does not affect the comparison.
        Assert.Equal(strProc, frmMain.rtbProc.Lines.Where(Function(strLine) strLine <> ""))
        Assert.Equal(strZip, frmMain.rtbZip.Lines.Where(Function(strLine) strLine <> ""))
        Assert.True(frmMain.cmdSaveBatch.Enabled)
    End Sub

    <Fact>
    Public Sub SaveBatchFileWritesBothBoxesIntoTheChosenFile()
        MakeFile("a.m00", 2019)
        GetFiles()
        frmMain.cmdProcess.PerformClick()
        Dim strBat As String = Path.Combine(strDir, "convert.bat")
        frmMain.SaveFileDialog1.FileName = strBat
        AnswerDialog()
        frmMain.cmdSaveBatch.PerformClick()
        ' The saved file is the command box text followed directly by the zip box text, with
        ' nothing between them.
        Assert.Equal(frmMain.rtbProc.Text & frmMain.rtbZip.Text, File.ReadAllText(strBat))
    End Sub
End Class
