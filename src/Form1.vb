' Converts a file dropped on TextBox1 into FLV, MP3 or WMP output beside the source file, using
' cws2fws.exe and ffmpeg.exe as external processes. Form1_Load records which tools are missing in
' the ferr bit flags, and the drop handler refuses to work while any flag is set. The drop handler
' copies the file into the temp directory and chooses the conversion from its first byte. It then
' runs the output step picked by the radio buttons, taking extra ffmpeg arguments and a name
' suffix from the text boxes.
Imports System.IO

Public Class Form1

    ''' <summary>
    ''' Bit flags set in Form1_Load: 1 means cws2fws.exe was not found, 2 means ffmpeg.exe was not
    ''' found, and 3 means both.
    ''' </summary>
    Private ferr As Integer
    Private tmpdir As String = Path.GetTempPath()

    Private Sub TextBox1_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles TextBox1.DragDrop
        Dim fname As String
        Dim tmpinfo As FileInfo
        Dim fopt As String
        Dim fdir As String
        Dim fnameext As String
        Dim cnt As Integer
        Dim exttail As String
        Dim firstbyte As Integer
        Dim dirpart As Integer
        Dim tmpstr As String
        Dim tmpout As String
        ' Each missing tool gets its own warning before the single exit below, so with ferr = 3
        ' both messages appear.
        If (ferr And 1) <> 0 Then
            MessageBox.Show( _
                 "cws2fws.exe が無いため変換できません。", "CWS2FWS変換君", _
                  MessageBoxButtons.OK, _
                  MessageBoxIcon.Exclamation)
        End If
        If (ferr And 2) <> 0 Then
            MessageBox.Show( _
                 "ffmpeg.exe が無いため変換できません。", "CWS2FWS変換君", _
                  MessageBoxButtons.OK, _
                  MessageBoxIcon.Exclamation)
        End If
        If ferr > 0 Then
            Exit Sub
        End If
        ' Only the first of several dropped files is used.
        TextBox1.Text = e.Data.GetData(DataFormats.FileDrop)(0)
        TextBox6.Text = ""

        ' Working on a temp copy leaves the source untouched, and True overwrites a copy left by
        ' an earlier drop.
        File.Copy(TextBox1.Text, tmpdir & "temp.flv", True)

        fnameext = ""
        fdir = ""
        ' Walks the path backwards from its last character. Half- or full-width spaces are dropped
        ' while still in the name part, and the first backslash switches to the directory part and
        ' is kept in fdir. Example: C:\v\a b.flv gives fnameext ab.flv and fdir C:\v\.
        For cnt = 0 To Len(TextBox1.Text) - 1
            tmpstr = Mid(TextBox1.Text, Len(TextBox1.Text) - cnt, 1)
            If (tmpstr = " " Or tmpstr = "　") And dirpart = 0 Then
                Continue For
            End If
            If tmpstr = "\" And dirpart = 0 Then
                dirpart = 1
            End If
            If dirpart = 0 Then
                fnameext = tmpstr & fnameext
            Else
                fdir = tmpstr & fdir
            End If
        Next
        ' Cuts the last four characters as the extension, so ab.flv gives ab, and a name under
        ' four characters gives an empty string.
        fname = Mid(fnameext, 1, Math.Max(Len(fnameext) - 4, 0))
        'フォーマット判定
        tmpinfo = New FileInfo(tmpdir & "temp.flv")
        If (tmpinfo.Exists = True AndAlso tmpinfo.Length > 0) Then
            Dim reader As New BinaryReader(tmpinfo.OpenRead())
            ' The byte is turned into two hex digits and then converted to Integer, so byte 0x43
            ' becomes the string 43 and then the number 43 tested below. An empty file leaves
            ' firstbyte at 0.
            firstbyte = BitConverter.ToString(reader.ReadBytes(1))
            reader.Close()
            reader = Nothing
        End If
        '43->CWS
        TextBox6.Text = "FLV"
        ' Both branches leave the data in temp_.flv, which every output step reads.
        If firstbyte = 43 Then
            fopt = " " & tmpdir & "temp.flv " & tmpdir & "temp_.flv"
            Dim p As Process = Process.Start("cws2fws.exe", fopt)
            ' Waiting is needed because the ffmpeg steps read temp_.flv right after.
            p.WaitForExit()
            p.Close()
            p.Dispose()
            TextBox6.Text = "CWS"
        Else
            File.Copy(tmpdir & "temp.flv", tmpdir & "temp_.flv", True)
        End If
        If RadioButton2.Checked Then
            Dim p As Process = Process.Start("ffmpeg.exe", _
                               "-i " & tmpdir & "temp_.flv " & _
                              TextBox4.Text & _
                              " " & tmpdir & "temp.wmp")
            p.WaitForExit()
            p.Close()
            p.Dispose()
            ' The output name is the source directory, the base name, the suffix from TextBox2 and
            ' the extension.
            File.Copy(tmpdir & "temp.wmp", fdir & fname & TextBox2.Text & ".wmp", True)
            File.Delete(tmpdir & "temp.flv")
            File.Delete(tmpdir & "temp_.flv")
            File.Delete(tmpdir & "temp.wmp")
        End If
        If RadioButton3.Checked Then
            tmpout = TextBox5.Text
            exttail = ".avi"
        End If
        If RadioButton4.Checked Then
            tmpout = TextBox5.Text
            exttail = ".avi"
        End If
        If RadioButton5.Checked Then
            ' FLV output only copies the intermediate file.
            File.Copy(tmpdir & "temp_.flv", fdir & fname & TextBox2.Text & ".flv", True)
            File.Delete(tmpdir & "temp.flv")
            File.Delete(tmpdir & "temp_.flv")
        End If
        If RadioButton1.Checked Then
            ' -y lets ffmpeg overwrite a temp.mp3 left from an earlier run, and TextBox3 supplies
            ' extra arguments.
            Dim p As Process = Process.Start("ffmpeg.exe", _
                              "-y -i " & tmpdir & "temp_.flv " & _
                             TextBox3.Text & _
                             " " & tmpdir & "temp.mp3")
            p.WaitForExit()
            ' The exit code is read before Close, which releases the process handle.
            Dim failed As Boolean = p.ExitCode <> 0
            p.Close()
            p.Dispose()
            If failed Then
                MessageBox.Show( _
                     "ffmpeg.exe で MP3 に変換できませんでした。", "CWS2FWS変換君", _
                      MessageBoxButtons.OK, _
                      MessageBoxIcon.Exclamation)
            Else
                File.Copy(tmpdir & "temp.mp3", fdir & fname & TextBox2.Text & ".mp3", True)
            End If
            ' Temp files are removed whether or not the conversion succeeded.
            File.Delete(tmpdir & "temp.flv")
            File.Delete(tmpdir & "temp_.flv")
            File.Delete(tmpdir & "temp.mp3")
        End If
    End Sub

    Private Sub TextBox1_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles TextBox1.DragEnter
        ' Setting the Copy effect lets DragDrop fire for file drops, and other data gets no drop
        ' effect.
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            e.Effect = DragDropEffects.Copy
        End If
    End Sub

    Private Sub CWS2FWS変換君についてToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CWS2FWS変換君についてToolStripMenuItem.Click
        AboutBox1.Show()
    End Sub

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim msg As String

        'マイコンピュータを取得
        With My.Computer.FileSystem
            ' The paths are relative, so the tools are looked up in the current working directory.
            If .FileExists("cws2fws.exe") = False Then
                msg = "cws2fws.exe がありません。" & vbLf & "ダウンロードしてく同一ディレクトリにコピーしてください。"
                ferr = 1
                   MessageBox.Show(msg, "CWS2FWS変換君", _
                                   MessageBoxButtons.OK, _
                                   MessageBoxIcon.Exclamation)
            End If
            If .FileExists("ffmpeg.exe") = False Then
                msg = "ffmpeg.exe がありません。" & vbLf & "ダウンロードしてく同一ディレクトリにコピーしてください。"
                ' Adding 2 keeps bit 1 from the previous check.
                ferr = ferr + 2
                MessageBox.Show(msg, "CWS2FWS変換君", _
                                MessageBoxButtons.OK, _
                                MessageBoxIcon.Exclamation)
            End If

        End With


    End Sub
End Class
