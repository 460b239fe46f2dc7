Imports System.Security.Cryptography
Imports System.Text
Imports RalroTix

''' <summary>
''' Weld logs in the formats the program reads, written to temporary files, and the program's
''' main window as a user starts it.
''' </summary>
Module Data
    Public ReadOnly Labels As String() = {"Weld Number", "Serial Number", "Weld Date", "Weld Time", "Error Code",
        "Expected Preheat", "Actual Preheat", "Expected Soak", "Actual Soak", "Expected Time", "Actual Time", "Cool Time",
        "Actual Voltage", "Fitting Resistance", "Preheat Energy", "Welding Energy", "Operator Name", "Operator Number",
        "Job Location", "Job Reference", "Pipe Scraped", "Pipe Clamped", "Fitting Manufacturer", "Fitting Type",
        "Fitting Diameter", "Ambient Temperature", "Welding Barcode", "Traceability 1", "Traceability 2", "Traceability 3"}

    Public Const Barcode As String = "051900000630000000000000"

    ''' <summary>
    ''' A weld line's 30 fields in grid order.
    ''' </summary>
    Function Weld(number As Integer, day As String, errorCode As Integer, Optional fittingType As String = "Coupler",
                  Optional location As String = "***", Optional code As String = Barcode) As String()
        Return {number.ToString(), "SN77", day, "14:05", errorCode.ToString(), "", "", "", "", "60s", "61s", "-5s",
            "39.5 Volts", "1.2 Ohms", "", "5000 Joules", "JB", "42", location, "REF1", "Yes", "No", "E", fittingType,
            "63mm", "12 C", code, "_T1", "x", "_T3"}
    End Function

    Function LogText(welds As IEnumerable(Of String()), Optional header As IEnumerable(Of String) = Nothing) As String
        Dim lines = {String.Join(vbTab, If(header, Labels)) & vbTab}.Concat(welds.Select(Function(w) String.Join(vbTab, w)))
        Return String.Concat(lines.Select(Function(l) l & vbCr))
    End Function

    Function TempFile(extension As String, bytes As Byte()) As String
        Dim path As String = IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString("N") & extension)
        File.WriteAllBytes(path, bytes)
        Return path
    End Function

    Function Pfd(text As String) As String
        Return TempFile(".pfd", Encoding.ASCII.GetBytes(text).Select(Function(b) CByte(b + 7)).ToArray())
    End Function

    Function ThreeWelds() As String
        Return Pfd(LogText({Weld(1, "01/03/2024", 0), Weld(2, "02/03/2024", 7, "Elbow"), Weld(3, "05/03/2024", 0)}))
    End Function

    ''' <summary>
    ''' An .enc log: a line a record, the Base64 of its AES-128-CTR ciphertext under the all-zero
    ''' key and IV, made here with the framework's AES.
    ''' </summary>
    Function Enc(records As IEnumerable(Of String)) As String
        Dim lines As New List(Of String)
        Using aes As Aes = Aes.Create()
            aes.Key = New Byte(15) {}
            aes.Mode = CipherMode.ECB
            aes.Padding = PaddingMode.None
            Dim keyStream As Byte() = aes.CreateEncryptor().TransformFinalBlock(Enumerable.Range(0, 64).SelectMany(
                Function(n) New Byte(14) {}.Concat({CByte(n)})).ToArray(), 0, 1024)
            For Each record As String In records
                Dim plain As Byte() = Encoding.ASCII.GetBytes(record)
                lines.Add(Convert.ToBase64String(plain.Select(Function(b, i) CByte(b Xor keyStream(i))).ToArray()))
            Next
        End Using
        Return TempFile(".enc", Encoding.ASCII.GetBytes(String.Join(vbLf, lines)))
    End Function

    ''' <summary>
    ''' Disposes Form1's default instance and shows a new one, as the start does.
    ''' </summary>
    Function Fresh() As Form1
        RalroTix.My.MyProject.Forms.Form1 = Nothing
        Dim main As Form1 = RalroTix.My.MyProject.Forms.Form1
        main.Show()
        Return main
    End Function

    ''' <summary>
    ''' Opens a file through File > Open and returns the messages the load showed.
    ''' </summary>
    Function Open(main As Form1, path As String) As List(Of String)
        Using dialogs As New Dialogs(path)
            main.OpenToolStripMenuItem.PerformClick()
            Return dialogs.Messages
        End Using
    End Function

    Function Column(main As Form1, index As Integer) As String()
        Return main.DataGridView1.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells(index).Value)).ToArray()
    End Function

    Sub Settings(Optional autoHide As Boolean = False, Optional warn As Boolean = False, Optional fix As Boolean = False,
                 Optional hours24 As Boolean = True)
        With RalroTix.My.MySettings.Default
            .AutoHideP_S = autoHide
            .ReceiveWarningsP_S = warn
            .FixFileErrors = fix
            .TimeFormat = hours24
            .EnableSmartSave = False
        End With
    End Sub
End Module
