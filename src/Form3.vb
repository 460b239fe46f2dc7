''' <summary>
''' Lets the user view and change saved preferences. The load handler copies each My.Settings value
''' into its control, and the save handler writes them all back, persists them, confirms, then
''' closes the form. The folder, source-copy, location and browse controls are enabled only while
''' CheckBox1 is checked, and WarnMeP_S only while AutoHideP_S is checked. The same enabling rules
''' run on load and on each checkbox change, so the controls always match what is shown.
''' </summary>
Public Class Form3
    Private Sub Form3_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        CheckBox1.Checked = My.Settings.EnableSmartSave
        CheckBox2.Checked = My.Settings.CreateSmartFolder
        CheckBox3.Checked = My.Settings.CopySourceFile
        TextBox1.Text = My.Settings.DefaultLocation
        AutoHideP_S.Checked = My.Settings.AutoHideP_S
        WarnMeP_S.Checked = My.Settings.ReceiveWarningsP_S
        FixFileErrors.Checked = My.Settings.FixFileErrors
        TimeFormat.Checked = My.Settings.TimeFormat
        ' Enabling is set here directly because assigning Checked above raises CheckedChanged only
        ' when the value differs from the designer default.
        If CheckBox1.Checked = True Then
            CheckBox2.Enabled = True
            CheckBox3.Enabled = True
            TextBox1.Enabled = True
            Button1.Enabled = True
        Else CheckBox2.Enabled = False
            CheckBox3.Enabled = False
            TextBox1.Enabled = False
            Button1.Enabled = False
        End If
        If AutoHideP_S.Checked = True Then
            WarnMeP_S.Enabled = True
        Else WarnMeP_S.Enabled = False
        End If
    End Sub

    Private Sub CheckBox1_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox1.CheckedChanged
        If CheckBox1.Checked = True Then
            CheckBox2.Enabled = True
            CheckBox3.Enabled = True
            TextBox1.Enabled = True
            Button1.Enabled = True
        Else CheckBox2.Enabled = False
            CheckBox3.Enabled = False
            TextBox1.Enabled = False
            Button1.Enabled = False
        End If
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Dim FBD As New FolderBrowserDialog
        ' Cancelling the dialog leaves the current path in place.
        If FBD.ShowDialog() = Windows.Forms.DialogResult.OK Then
            TextBox1.Text = FBD.SelectedPath
        End If
    End Sub

    Private Sub SaveExit_Click(sender As Object, e As EventArgs) Handles SaveExit.Click
        My.Settings.EnableSmartSave = CheckBox1.Checked
        My.Settings.CreateSmartFolder = CheckBox2.Checked
        My.Settings.CopySourceFile = CheckBox3.Checked
        My.Settings.AutoHideP_S = AutoHideP_S.Checked
        My.Settings.ReceiveWarningsP_S = WarnMeP_S.Checked
        My.Settings.FixFileErrors = FixFileErrors.Checked
        My.Settings.TimeFormat = TimeFormat.Checked
        ' In VB an empty string equals Nothing, so a blank location is stored as the drive root.
        If TextBox1.Text = Nothing Then
            My.Settings.DefaultLocation = "C:\"
        Else My.Settings.DefaultLocation = TextBox1.Text
        End If
        ' Without Save the new values would last only for this run.
        My.Settings.Save()
        MsgBox(My.Resources.Preferences_Saved, MsgBoxStyle.Information)
        Me.Close()
    End Sub

    Private Sub AutoHideP_S_CheckedChanged(sender As Object, e As EventArgs) Handles AutoHideP_S.CheckedChanged
        If AutoHideP_S.Checked = True Then
            WarnMeP_S.Enabled = True
        Else WarnMeP_S.Enabled = False
        End If
    End Sub
End Class
