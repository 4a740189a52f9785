' Builds one batch script from a folder of .m00 files. The folder button fills the start path, and
' the list button fills lbFiles with matches. The process button turns each listed file into a
' conversion command in rtbProc and a zip command in rtbZip. The save button writes both texts,
' conversion first, into one .bat file. chkHasData and the Enabled flags enforce this order, and
' listing again disables saving until processing is rerun.
Imports System.IO

Public Class Form1

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load


    End Sub

    Private Sub cmdGetFolder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdGetFolder.Click
        If FolderBrowserDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            txtDirStart.Text = FolderBrowserDialog1.SelectedPath
        End If

    End Sub

    Private Sub cmdGetFiles_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdGetFiles.Click
        Dim sFiles() As String
        Dim strHold As String

        ' A missing folder yields an empty array, so the no-files branch reports it instead of an
        ' exception surfacing.
        If Not System.IO.Directory.Exists(txtDirStart.Text) Then
            sFiles = New String() {}
        ElseIf Not chkSubDirs.Checked Then
            sFiles = System.IO.Directory.GetFiles(txtDirStart.Text, "*.m00")
        Else
            sFiles = System.IO.Directory.GetFiles(txtDirStart.Text, "*.m00", IO.SearchOption.AllDirectories)
        End If

        lbFiles.Items.Clear()
        If sFiles.Count > 0 Then
            For Each strHold In sFiles
                lbFiles.Items.Add(strHold)
            Next
            chkHasData.Checked = True
            cmdProcess.Enabled = True
            cmdSaveBatch.Enabled = False
        Else
            ' These placeholder lines are not paths; clearing chkHasData keeps processing from
            ' treating them as files.
            lbFiles.Items.Add("No Files found:")
            lbFiles.Items.Add("Search Dir: " & txtDirStart.Text)
            chkHasData.Checked = False
            cmdProcess.Enabled = False
            cmdSaveBatch.Enabled = False
        End If


    End Sub

    Private Sub cmdProcess_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdProcess.Click
        Dim strYear As String
        Dim strCmd As String
        Dim strLeft As String
        Dim dateC As Date
        Dim strNav, strGlonass, strObs As String
        Dim strQuote As String = Chr(34)

        If chkHasData.Checked Then
            rtbProc.Clear()
            rtbZip.Clear()
            sendit("Rem -- Looking for teqc.exe & zipit.exe to be in same directory as batch file")
            sendit("Rem -- IMPORTANT!!")
            sendit("Rem --")
            sendZip("CLS")
            sendZip("Rem - Teqc process complete - Time to zip everything")
            sendZip("Pause")
            ' Only entries that still exist on disk produce commands; others are skipped silently.
            For Each strFile As String In lbFiles.Items
                If (File.Exists(strFile)) Then
                    dateC = File.GetCreationTime(strFile)
                    ' The two-digit year comes from the file's creation time, not its name, so a
                    ' year ending in 24 gives "24".
                    strYear = Format(dateC, "yy")
                    ' Drops the four-character ".m00" extension, so C:\d\site.m00 with year "24"
                    ' yields C:\d\site.24n, .24g and .24o, each quoted to survive spaces.
                    strLeft = Strings.Left(strFile, Len(strFile) - 4)
                    strNav = strQuote & strLeft & "." & strYear & "n" & strQuote
                    strGlonass = strQuote & strLeft & "." & strYear & "g" & strQuote
                    strObs = strQuote & strLeft & "." & strYear & "o" & strQuote
                    ' The navigation and GLONASS outputs go as one comma-joined argument, while
                    ' the observation output comes from shell redirection.
                    strCmd = "teqc -lei mdb +nav " & strNav & "," & strGlonass & " " & strQuote & strFile & strQuote & " > " & strObs
                    sendit(strCmd)
                    strCmd = "zipit " & strObs
                    sendZip(strCmd)
                End If
            Next
            cmdSaveBatch.Enabled = True
        End If

    End Sub

    Private Sub sendit(ByVal strIn As String)
        ' The trailing newline gives one command per line and lets the two boxes join cleanly when
        ' saved.
        rtbProc.AppendText(strIn + vbNewLine)
    End Sub

    Private Sub sendZip(ByVal strIn As String)
        rtbZip.AppendText(strIn + vbNewLine)
    End Sub

    Private Sub cmdSaveBatch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSaveBatch.Click
        SaveFileDialog1.Filter = "bat files (*.bat)|*.bat"
        ' GetDirectoryName of the folder path opens the dialog at that folder's parent.
        SaveFileDialog1.InitialDirectory = IO.Path.GetDirectoryName(txtDirStart.Text)
        If SaveFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ' Each write has its own handler, so a failure on the first block still attempts the
            ' second within the same file.
            Using objWriter As New System.IO.StreamWriter(SaveFileDialog1.FileName)
                Try
                    objWriter.Write(rtbProc.Text)
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try
                Try
                    objWriter.Write(rtbZip.Text)
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try
            End Using
        End If

    End Sub
End Class
