' Loads a .pfd file, lowers every byte above 7 by 7, decodes the result as ASCII and shows it with
' tab, line feed, carriage return and null characters written as visible markers. Decoded keeps
' this marker text from the last open. The menu handlers rebuild TempDecoded from Decoded to show
' tabs or commas with real line breaks, or to restore the marker text. Export writes the box's
' current text as comma-separated data. A find box highlights successive matches, and Reset clears
' highlighting and search state whenever the text or query changes.
Imports System.IO

Public Class Form5
    Dim Decoded As String
    Dim TempDecoded As String
    ''' <summary>
    ''' Offset where the next search begins; it is moved past each match so repeated clicks step
    ''' forward through the text.
    ''' </summary>
    Dim start As Integer = 0
    ''' <summary>
    ''' Result of the last RichTextBox.Find; once it is -1, FindMyText searches no further until
    ''' Reset sets it back to 0.
    ''' </summary>
    Dim indexOfSearchText As Integer = 0
    Dim textDialog As SaveFileDialog

    Private Sub StartSearch()
        Dim foundIndex = 0

        If (txtSearch.Text.Length > 0) Then

            ' With an empty query foundIndex stays 0, so the block below still runs with a
            ' zero-length selection at offset 0.
            foundIndex = FindMyText(txtSearch.Text.Trim(), start, RichTextBox1.Text.Length)
        End If

        If (foundIndex >= 0) Then
            Me.RichTextBox1.SelectionColor = Color.Red
            Me.RichTextBox1.SelectionBackColor = Color.Yellow

            Dim matchLength As Integer = Me.txtSearch.Text.Trim().Length

            Me.RichTextBox1.Select(foundIndex, matchLength)

            ' Example: a 4-character match at 10 sets start to 14, so the next click searches from
            ' 14 and the button reads Find Next.
            start = foundIndex + matchLength

            Me.RichTextBox1.ScrollToCaret()
        End If

        If start > 0 Then
            btnFind.Text = My.Resources.Find_Next
        Else
            btnFind.Text = My.Resources.Find
        End If

    End Sub

    Private Sub btnFind_Click(sender As Object, e As EventArgs) Handles btnFind.Click
        StartSearch()
    End Sub

    Function FindMyText(txtToSearch As String, searchStart As Integer, searchEnd As Integer) As Integer

        ' Undo runs only after an earlier search has advanced start, so it reverses the box's last
        ' change before the next match is coloured.
        If (searchStart > 0 And searchEnd > 0 And indexOfSearchText >= 0) Then
            RichTextBox1.Undo()
        End If

        FindMyText = -1
        If (searchStart >= 0 And indexOfSearchText >= 0) Then
            ' An empty box passes searchEnd 0, which fails this test and leaves the result at -1.
            If (searchEnd > searchStart Or searchEnd = -1) Then
                ' Find returns the match offset or -1, and selects the match it finds.
                indexOfSearchText = RichTextBox1.Find(txtToSearch, searchStart, searchEnd, RichTextBoxFinds.None)
                If (indexOfSearchText <> -1) Then
                    FindMyText = indexOfSearchText
                End If
            End If

        End If
    End Function

    ''' <summary>
    ''' Recolours the whole text to plain black on the box background, then restarts searching from
    ''' offset 0.
    ''' </summary>
    Private Sub Reset()
        RichTextBox1.SelectAll()
        RichTextBox1.SelectionColor = Color.Black
        RichTextBox1.SelectionBackColor = RichTextBox1.BackColor
        RichTextBox1.DeselectAll()
        start = 0
        indexOfSearchText = 0
        btnFind.Text = My.Resources.Find
    End Sub

    Private Sub txtSearch_TextChanged(sender As Object, e As EventArgs) Handles txtSearch.TextChanged
        Reset()
    End Sub

    Private Sub OpenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles OpenToolStripMenuItem.Click

        Try
            Cursor = Cursors.WaitCursor
            RichTextBox1.Text = Nothing
            FileName.Text = My.Resources.File_Name
            FileSize.Text = My.Resources.File_Size_in_Bytes
            Dim openDialogue As New OpenFileDialog
            openDialogue.Filter = "PFD file|*.pfd"
            If openDialogue.ShowDialog = Windows.Forms.DialogResult.OK Then
                Dim bytes() As Byte = File.ReadAllBytes(openDialogue.FileName)
                ' Example: byte &H48 becomes &H41, while bytes 0 through 7 pass through unchanged.
                For i = 0 To bytes.Length - 1

                    If bytes(i) > &H7 Then
                        bytes(i) = CByte(bytes(i) - &H7)
                    End If
                Next
                Decoded = System.Text.Encoding.ASCII.GetString(bytes)
                ' None of the marker strings contains a tab, LF, CR or null, so later replacements
                ' never rewrite an earlier marker.
                Decoded = Replace(Decoded, vbTab, "<TAB>")
                Decoded = Replace(Decoded, vbLf, "<LF>")
                Decoded = Replace(Decoded, vbCr, "<CR>")
                Decoded = Replace(Decoded, vbNullChar, "<NULL>")
                TempDecoded = Decoded
                RichTextBox1.WordWrap = True
                RichTextBox1.Text = Decoded
                FileName.Text = My.Resources.File_Name0 + openDialogue.FileName
                Dim info As New FileInfo(openDialogue.FileName)
                FileSize.Text = My.Resources.File_Size_in_Bytes0 + CStr(info.Length)

            End If
            Cursor = Cursors.Arrow
        Catch ex As Exception
            Cursor = Cursors.Arrow
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' The save dialog is built once, so its filter and last chosen file persist across exports.
    ''' </summary>
    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        textDialog = New SaveFileDialog
        textDialog.Filter = "csv Files|*.csv|txt Files|*.txt"

        textDialog.DefaultExt = "csv"
    End Sub

    Private Sub ExportToExcelToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ExportToExcelToolStripMenuItem.Click
        Try
            ' In VB, comparing a string with Nothing treats Nothing as empty, so an empty box
            ' reaches the No_data_to_export message.
            If RichTextBox1.Text <> Nothing Then
                Cursor = Cursors.WaitCursor
                If (textDialog.ShowDialog() = System.Windows.Forms.DialogResult.OK) Then
                    TempDecoded = RichTextBox1.Text
                    ' Tab markers and any real tabs both become commas, and the LF and CR markers
                    ' become real line breaks; the box then shows this text unwrapped.
                    TempDecoded = Replace(TempDecoded, "<TAB>", ",")
                    TempDecoded = Replace(TempDecoded, vbTab, ",")
                    TempDecoded = Replace(TempDecoded, "<LF>", vbLf)
                    TempDecoded = Replace(TempDecoded, "<CR>", vbCr)
                    RichTextBox1.WordWrap = False
                    RichTextBox1.Text = TempDecoded
                    ' This runs after the box was updated, so a real null character is written to
                    ' the file as the marker but shown unchanged in the box.
                    TempDecoded = Replace(TempDecoded, vbNullChar, "<NULL>")
                    Dim Fstream As Stream = textDialog.OpenFile()
                    Dim SW As New StreamWriter(Fstream)
                    SW.WriteLine(TempDecoded)
                    SW.Flush()
                    SW.Close()
                    ' TempDecoded returns to the marker text, while the box keeps the converted
                    ' text.
                    TempDecoded = Decoded
                    Reset()
                    MsgBox(My.Resources.Please_save_this_file_in_Excel, MsgBoxStyle.Information)

                    Document_Open.Start(textDialog.FileName)
                End If
                Cursor = Cursors.Arrow
            Else
                MsgBox(My.Resources.No_data_to_export)
            End If
        Catch ex As Exception
            Cursor = Cursors.Arrow
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub CloseToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CloseToolStripMenuItem.Click
        Close()
    End Sub

    Private Sub TelreTorToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles TelreTorToolStripMenuItem.Click
        Form2.Show()
    End Sub

    Private Sub CreditsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CreditsToolStripMenuItem.Click
        Form4.Show()
    End Sub

    Private Sub ModifyTABToTABCharToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ModifyTABToTABCharToolStripMenuItem.Click
        ' Each modify handler starts from Decoded rather than the box text, so applying one after
        ' another never compounds, and edits made in the box are dropped.
        TempDecoded = Decoded
        TempDecoded = Replace(TempDecoded, "<TAB>", vbTab)
        TempDecoded = Replace(TempDecoded, "<LF>", vbLf)
        TempDecoded = Replace(TempDecoded, "<CR>", vbCr)
        RichTextBox1.WordWrap = False
        RichTextBox1.Text = TempDecoded
        Reset()
    End Sub

    Private Sub ModifyTABToCommaCharToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ModifyTABToCommaCharToolStripMenuItem.Click
        TempDecoded = Decoded
        TempDecoded = Replace(TempDecoded, "<TAB>", ",")
        TempDecoded = Replace(TempDecoded, "<LF>", vbLf)
        TempDecoded = Replace(TempDecoded, "<CR>", vbCr)
        RichTextBox1.WordWrap = False
        RichTextBox1.Text = TempDecoded
        Reset()
    End Sub

    ''' <summary>
    ''' Shows the original marker text again with wrapping turned back on.
    ''' </summary>
    Private Sub UndoModifyToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles UndoModifyToolStripMenuItem.Click
        TempDecoded = Decoded
        RichTextBox1.WordWrap = True
        RichTextBox1.Text = Decoded
        Reset()
    End Sub
End Class
