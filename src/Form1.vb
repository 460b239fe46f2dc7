' Handles files dropped onto the form and routes them by extension. .pfd files go through
' ProcessNewFile, while .enc files are decrypted and then passed through a fixed sequence of
' highlighting, selection, info, date, chart, grid-copy and hiding steps. DragEnter must accept
' the drop for DragDrop to run.
Imports System.IO

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Dim ErrorCount As Integer
    Dim ErrorArray(127) As Integer
    Dim LastFilePath As String
    Dim LastFileName As String
    Dim OpenNewFileName As String
    Dim NumberOfJoints As Integer

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents TelreTorToolStripMenuItem As ToolStripMenuItem

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Finds the nth occurrence of t in s, starting each search one past the previous hit. For
    ''' example, s="a,b,c", t="," and n=2 finds 1, then 3. It returns -1 if there are fewer than n
    ''' hits or n is below 1.
    ''' </summary>
    Function GetNthIndexStringFunc(ByVal s As String, ByVal t As String, ByVal n As Integer) As Integer
        Dim i As Integer = -1
        For count As Integer = 1 To n
            i = s.IndexOf(t, i + 1)
            If i = -1 Then
                GetNthIndexStringFunc = i
                Exit Function
            End If
        Next
        GetNthIndexStringFunc = i
    End Function

    Private Sub Form1_DragDrop(sender As Object, e As DragEventArgs) Handles Me.DragDrop
        Dim drops() As String
        drops = e.Data.GetData(DataFormats.FileDrop)
        ' Only the first dropped file is used.
        OpenNewFileName = drops(0)

        ' Lowercasing lets ".PFD" match too.
        Select Case System.IO.Path.GetExtension(OpenNewFileName).ToLower
            Case ".pfd"
                ProcessNewFile()
            Case ".enc"
                Me.Cursor = Cursors.WaitCursor
                AES_Decrypt.Main(Path.GetFullPath(OpenNewFileName))
                Hilight_Errors()
                SelectFirstVisible()
                PopulateInfoBoxes()
                IdentifyDates()
                PopulateCharts()
                Copy_DGV1_To_DGV2()
                AutoHidePreheatSoak()
                Me.Cursor = Cursors.Default
                ToolStripStatusLabel1.Text = My.Resources.Last_File_Path & OpenNewFileName
            Case Else
                MsgBox(My.Resources.Only_pfd_files_can_be_opened_w, MsgBoxStyle.Information)
        End Select

    End Sub

    Private Sub Form1_DragEnter(sender As Object, e As DragEventArgs) Handles Me.DragEnter
        ' Without setting the Copy effect, the drop is refused and DragDrop never fires.
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            e.Effect = DragDropEffects.Copy
        End If
    End Sub

End Class
