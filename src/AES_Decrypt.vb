Imports NCiphers.Ciphers
Imports System.Text

Class AES_Decrypt
    ''' <summary>
    ''' Each line of the file is Base64 text that is decrypted into one comma-separated record of
    ''' key=value fields, and its first field picks the record type: "t=1" adds a new grid row,
    ''' while "t=2" and "t=3" add details to the row most recently added by a "t=1" record.
    ''' </summary>
    Public Shared Sub Main(FilePath As String)

        ' One AES instance serves every line. CTR mode makes the plaintext exactly as long as the
        ' ciphertext, which is why the decrypted buffer can be cut back to the decoded length
        ' further down.
        Dim AES As AES = New AES()
        AES.Mode = CipherBlockMode.CTR

        ' create empty object

        Dim icalibration As Char
        ' Assigning Nothing to this Char gives Chr(0), which is not "0". An absent or empty pval
        ' is therefore treated as a valid position by the "t=1" latitude and longitude checks.
        Dim ipositionvalid As Char

        ' These values are declared outside the line loop and carry over between records. A key
        ' missing from a later record leaves the earlier record's value in place, unless a branch
        ' below resets it.
        Dim iweldnumber As Int64
        Dim Dweldstart_sec As Double
        ' Base time for "wst=", which holds seconds counted from midnight 1 January 1970.
        Dim dtunixepoch As Date = New DateTime(1970, 1, 1, 0, 0, 0, 0)
        Dim iweldstart_time As Date

        Dim ilatitude As Decimal
        Dim ilongitude As Decimal

        Dim ialtitude As Decimal

        Dim iambienttemperatureCelsius As Integer

        Dim isoftwareconfiguration As Integer

        Dim ioperatorinitials As String
        ' "***" marks a missing barcode, the same marker the final pass writes into empty cells.
        Dim ibarcodeserialnumber As String = "***"
        Dim ibarcodedecoded As String = ""
        ' One slot each for the "t1=", "t2=" and "t3=" values, which go to cells 27 to 29.
        Dim isystemtimes(2) As String
        Dim deviceserial As String
        Dim operatornumber As String
        Dim expectedweldtime As Integer = 0

        Dim ifittingresistance As Int64
        Dim itotalweldtime As Int64
        Dim iudweldvoltageRMS As Decimal
        Dim weldvoltageset As Decimal
        Dim iweldcurrent As Decimal

        ' One slot per sensor key, filled from "bt1="/"bt2=" and "ct1="/"ct2=" in "t=2" records.
        Dim IURechargetemp(1) As Integer
        Dim Idrechargetemp(1) As Integer

        ' Clear all row
        Form1.DataGridView1.Rows.Clear()


        Dim nRowIndex As Integer
        ' Stays Nothing until the first "t=1" record. The "t=2" and "t=3" branches test this, so
        ' records that come before any "t=1" add no data to the grid.
        Dim objRow As DataGridViewRow

        'AES KEY 16byte
        Dim Key As Byte() = New Byte() {&H0, &H0, &H0, &H0, &H0, &H0, &H0,
         &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0}

        ' The IV is 16 bytes, one AES block, and the same IV is passed for every line.
        Dim IV As Byte() = New Byte(15) {} ' 128-bit IV 

        ' read text file
        Dim EncryptedData As String = IO.File.ReadAllText(FilePath)


        ' Progress Bar Setting
        Form1.ToolStripProgressBar1.Maximum = EncryptedData.Length

        ' split String when \n    
        Dim Splitter_Char(0) As String
        Splitter_Char(0) = vbLf
        ' The text is split only on LF, so a CR before each LF stays on the line.
        ' Convert.FromBase64String skips white space, so that CR does no harm. A trailing newline
        ' yields an empty last element, which decodes to zero bytes and matches no record type.
        Dim String_Array() = EncryptedData.Split(Splitter_Char, StringSplitOptions.None)

        ' Cipher text buffer
        Dim CipherBuffer(1023) As Byte

        ' A single Try covers the whole loop. Any bad line stops every line after it, while the
        ' rows already added stay in the grid.
        Try
            ' For each string in the array
            For Each EncryptedLine As String In String_Array

                ' reset the cipher text buffer
                For j As Integer = 0 To CipherBuffer.Length - 1
                    ' Zeroing the buffer stops bytes left over from a longer earlier line from
                    ' reaching the decryption of a shorter one.
                    CipherBuffer(j) = 0
                Next

                ' decode From Base64 to byte
                Dim encryptedBytes As Byte() = Convert.FromBase64String(EncryptedLine)

                'Base64 byte array -> CipherBuffer byte array
                encryptedBytes.CopyTo(CipherBuffer, 0)

                'decrypt
                Dim Decrypted As Byte() = AES.DecryptBytes(CipherBuffer, Key, IV)
                ' Keeps only as many decrypted bytes as were decoded. For example, a line that
                ' decodes to 40 bytes keeps bytes 0 to 39 of the 1024. A line that decodes to more
                ' than 1024 bytes makes CopyTo throw, which ends processing.
                Array.Resize(Decrypted, encryptedBytes.Length)

                ' Split the record into its fields
                Dim Fields As String() = Encoding.ASCII.GetString(Decrypted).Split(New Char() {","c})

                If Fields(0) = "t=1" Then

                    For Each s1 As String In Fields

                        ' Each field is tested against the prefixes in order and the first match
                        ' wins. Fields with no matching prefix, including the "t=1" tag itself,
                        ' are ignored.
                        Select Case True
                            Case s1.StartsWith("cal=")
                                If s1.Length > 4 Then
                                    ' Only the first character after "cal=" is kept.
                                    icalibration = s1.Substring(4, 1)
                                End If
                            Case s1.StartsWith("pval=")
                                If s1.Length > 5 Then
                                    ipositionvalid = s1.Substring(5, 1)
                                Else
                                    ipositionvalid = Nothing
                                End If
                            Case s1.StartsWith("wn=")
                                If s1.Length > 3 Then
                                    iweldnumber = Convert.ToInt64(s1.Substring(3))
                                Else
                                    ' Assigning Nothing to an Int64 stores 0.
                                    iweldnumber = Nothing
                                End If
                            Case s1.StartsWith("wst=")
                                If s1.Length > 4 Then
                                    Dweldstart_sec = Convert.ToDouble(s1.Substring(4))
                                    ' Example: "wst=86400" gives 1970-01-02 00:00. Fractional
                                    ' seconds are allowed because the value is parsed as Double.
                                    iweldstart_time = dtunixepoch.AddSeconds(Dweldstart_sec)
                                Else
                                    ' Nothing stores DateTime.MinValue (1 January 0001), which
                                    ' then appears in the date and time cells.
                                    iweldstart_time = Nothing
                                End If

                            Case s1.StartsWith("lat=")
                                ' The check accepts at most 10 characters after "lat=". Because
                                ' pval is tested while this field is parsed, a pval field placed
                                ' after lat/lon in the record does not apply to them; the value
                                ' held at that moment, possibly from an earlier record, decides.
                                If s1.Length > 4 And s1.Length <= 14 And ipositionvalid <> "0" Then
                                    Try
                                        ilatitude = Convert.ToDecimal(s1.Substring(4))
                                    Catch
                                        ' A value that cannot be parsed becomes 0, which the row
                                        ' code below treats as no position.
                                        ilatitude = 0
                                    End Try
                                Else
                                    ilatitude = 0
                                End If
                            Case s1.StartsWith("lon=")
                                If s1.Length > 4 And s1.Length <= 14 And ipositionvalid <> "0" Then
                                    Try
                                        ilongitude = Convert.ToDecimal(s1.Substring(4))
                                    Catch
                                        ilongitude = 0
                                    End Try
                                Else
                                    ilongitude = 0
                                End If
                            Case s1.StartsWith("h=")
                                If s1.Length > 2 Then
                                    ' This has no Try, unlike lat/lon, so a value that cannot be
                                    ' parsed throws and ends the whole file.
                                    ialtitude = Convert.ToDecimal(s1.Substring(2))
                                End If
                            Case s1.StartsWith("amb=")
                                If s1.Length > 4 Then
                                    ' The value is parsed as unsigned and its bits are read as
                                    ' signed, so large values become negative. For example,
                                    ' "amb=4294967291" gives -5 °C.
                                    iambienttemperatureCelsius = BitConverter.ToInt32(BitConverter.GetBytes(Convert.ToUInt32(s1.Substring(4))), 0)
                                Else
                                    iambienttemperatureCelsius = 0
                                End If
                            Case s1.StartsWith("soc=")
                                If s1.Length > 4 Then
                                    isoftwareconfiguration = Convert.ToInt32(s1.Substring(4))
                                End If
                            Case s1.StartsWith("op=")
                                If s1.Length > 3 Then
                                    ioperatorinitials = s1.Substring(3)
                                Else
                                    ioperatorinitials = Nothing
                                End If
                            Case s1.StartsWith("bar=")
                                If s1.Length > 4 Then
                                    ' The "_" prefix is kept both in the cell text and in the
                                    ' string passed to Barcode_Decode.Decode.
                                    ibarcodeserialnumber = "_" & s1.Substring(4)
                                Else
                                    ibarcodeserialnumber = "***"
                                End If

                            Case s1.StartsWith("t1=")
                                If s1.Length > 3 Then
                                    isystemtimes(0) = s1.Substring(3)
                                Else
                                    isystemtimes(0) = Nothing
                                End If
                            Case s1.StartsWith("t2=")
                                If s1.Length > 3 Then
                                    isystemtimes(1) = s1.Substring(3)
                                Else
                                    isystemtimes(1) = Nothing
                                End If
                            Case s1.StartsWith("t3=")
                                If s1.Length > 3 Then
                                    isystemtimes(2) = s1.Substring(3)
                                Else
                                    isystemtimes(2) = Nothing
                                End If
                            Case s1.StartsWith("ser=")
                                If s1.Length > 4 Then
                                    deviceserial = s1.Substring(4)
                                Else
                                    deviceserial = Nothing
                                End If

                            Case s1.StartsWith("bn=")
                                If s1.Length > 3 Then
                                    operatornumber = s1.Substring(3)
                                Else
                                    operatornumber = Nothing
                                End If

                            Case s1.StartsWith("org=")
                                If s1.Length > 4 Then
                                    Dim Origin As String = s1.Substring(4)
                                Else
                                    Dim Origin As String = Nothing
                                End If

                            Case s1.StartsWith("rwt=")
                                If s1.Length > 4 Then
                                    ' Shown in whole seconds with an "s" suffix in cell 9.
                                    expectedweldtime = Convert.ToInt32(s1.Substring(4))
                                Else
                                    expectedweldtime = 0
                                End If

                            Case s1.StartsWith("rwv=")
                                If s1.Length > 4 Then
                                    Dim expectedweldvoltage = Convert.ToDecimal(s1.Substring(4)) / 10
                                End If

                            Case s1.StartsWith("fr=")
                                If s1.Length > 3 Then
                                    ' Shown divided by 1000. For example, "fr=1250" becomes "1.25
                                    ' Ohms".
                                    ifittingresistance = Convert.ToInt64(s1.Substring(3))
                                Else
                                    ifittingresistance = 0
                                End If

                        End Select
                    Next

                    ' initialize rowindex
                    nRowIndex = Form1.DataGridView1.Rows.Add()
                    '' get object address 
                    '' Retrieve specified dataGrid
                    objRow = Form1.DataGridView1.Rows(nRowIndex)

                    '' Set Value
                    objRow.Cells(0).Value = iweldnumber

                    '' Set Value
                    objRow.Cells(2).ValueType = GetType(System.DateTime)
                    ' Typing the cell as DateTime lets the "d" format show a short date in the
                    ' current culture, with the time in its own cell.
                    objRow.Cells(2).Value = iweldstart_time '' date field

                    objRow.Cells(2).Style.Format = "d"

                    ' set format by setting
                    If My.Settings.TimeFormat = False Then
                        ' TimeFormat False gives a 12-hour clock, so 14:05 shows as "02:05 PM".
                        ' True gives "14:05".
                        objRow.Cells(3).Value = iweldstart_time.ToString("hh:mm tt")
                    Else
                        objRow.Cells(3).Value = iweldstart_time.ToString("HH:mm")
                    End If

                    ' 2020 April 28 / Test OK
                    If ipositionvalid <> "0" And ilatitude <> 0 And ilongitude <> 0 Then

                        ' Written only when both coordinates are nonzero, so a coordinate of
                        ' exactly 0 counts as missing.
                        Dim lat_long As String = ilatitude & " " & ilongitude
                        objRow.Cells(18).Value = lat_long

                    End If

                    ' Ambient temperature is shown with a degrees Celsius suffix.
                    objRow.Cells(25).Value = iambienttemperatureCelsius & " °C" ' ambient temperature

                    objRow.Cells(16).Value = ioperatorinitials ' operatinitial
                    objRow.Cells(26).Value = ibarcodeserialnumber ' "***"

                    ' decode barocde
                    ibarcodedecoded = Barcode_Decode.Decode(ibarcodeserialnumber)
                    ' The decoded barcode text becomes the tooltip and is also the source for the
                    ' manufacturer, fitting type and size cells filled below.
                    objRow.Cells(26).ToolTipText = ibarcodedecoded


                    objRow.Cells(27).Value = isystemtimes(0) 'System time 1 current time
                    objRow.Cells(28).Value = isystemtimes(1) 'System time 2 current time
                    objRow.Cells(29).Value = isystemtimes(2) 'System time 3 current time

                    objRow.Cells(1).Value = deviceserial '"ser"

                    '' Only Check
                    objRow.Cells(17).Value = operatornumber  '"bn"


                    objRow.Cells(9).Value = expectedweldtime & "s"

                    objRow.Cells(13).Value = ifittingresistance / 1000 & " Ohms" '"fr"  index no 0 start 

                ElseIf Fields(0) = "t=2" And objRow IsNot Nothing Then

                    ' A "t=2" record fills voltage, current and weld-time details into the row
                    ' from the latest "t=1".
                    For Each s2 As String In Fields

                        Select Case True
                            Case s2.StartsWith("iv=")
                                If s2.Length > 3 Then
                                    ' Values are sent in tenths. For example, "iv=2345" becomes
                                    ' 234.5.
                                    iudweldvoltageRMS = Convert.ToDecimal(s2.Substring(3)) / 10
                                End If
                            Case s2.StartsWith("to=")
                                If s2.Length > 3 Then
                                    itotalweldtime = Convert.ToInt64(s2.Substring(3))
                                Else
                                    itotalweldtime = 0
                                End If
                            Case s2.StartsWith("wv=")
                                If s2.Length > 3 Then
                                    weldvoltageset = Convert.ToDecimal(s2.Substring(3)) / 10
                                Else
                                    ' Nothing stores 0 in a Decimal, so the cell shows "0 Volts".
                                    weldvoltageset = Nothing
                                End If
                            Case s2.StartsWith("wc=")
                                If s2.Length > 3 Then
                                    iweldcurrent = Convert.ToDecimal(s2.Substring(3)) / 10
                                Else
                                    iweldcurrent = Nothing
                                End If
                            Case s2.StartsWith("dp=")
                                If s2.Length > 3 Then
                                    Dim dpnumber As Integer = Convert.ToInt32(s2.Substring(3))
                                End If
                            Case s2.StartsWith("bt1=")
                                If s2.Length > 4 Then
                                    ' Half the value minus 25. For example, "bt1=100" gives 25.
                                    ' The "ct" keys below subtract 25 only, so "ct1=60" gives 35.
                                    IURechargetemp(0) = Convert.ToInt32(s2.Substring(4)) / 2 - 25
                                Else
                                    IURechargetemp(0) = 0
                                End If
                            Case s2.StartsWith("bt2=")
                                If s2.Length > 4 Then
                                    IURechargetemp(1) = Convert.ToInt32(s2.Substring(4)) / 2 - 25
                                Else
                                    IURechargetemp(1) = 0
                                End If
                            Case s2.StartsWith("ct1=")
                                If s2.Length > 4 Then
                                    Idrechargetemp(0) = Convert.ToInt32(s2.Substring(4)) - 25
                                Else
                                    Idrechargetemp(0) = 0
                                End If
                            Case s2.StartsWith("ct2=")
                                If s2.Length > 4 Then
                                    Idrechargetemp(1) = Convert.ToInt32(s2.Substring(4)) - 25

                                Else
                                    Idrechargetemp(1) = 0
                                End If
                        End Select

                    Next
                    ' 2020 March 30 
                    ' can't wait time if cell is nothing 
                    objRow.Cells(10).Value = (itotalweldtime / 1000).ToString("F0") & "s" 'total weld time
                    ' The total weld time arrives in milliseconds and is rounded to whole seconds,
                    ' so "to=12600" shows "13s". A later "t=3" with awt above zero replaces it.
                    objRow.Cells(12).Value = weldvoltageset & " Volts"




                ElseIf Fields(0) = "t=3" And objRow IsNot Nothing Then

                    ' These locals are reset for each "t=3" record, unlike the shared values, so a
                    ' missing key reads as 0.
                    Dim errorcode As Integer = 0
                    Dim cooltime As Integer = 0
                    Dim fuseenergy As Integer = 0
                    Dim actualweldtime As Integer = 0

                    For Each s3 As String In Fields
                        Select Case True
                            Case s3.StartsWith("s=")
                                If s3.Length > 2 Then
                                    ' The status code goes to cell 4. Code 0 and the other numbers
                                    ' match the entries listed in Form6.
                                    errorcode = Convert.ToInt32(s3.Substring(2))
                                Else
                                    errorcode = 0
                                End If
                            Case s3.StartsWith("ndp=")
                                If s3.Length > 4 Then
                                    Dim Ndp As Integer = Convert.ToInt32(s3.Substring(4))
                                End If

                            Case s3.StartsWith("soc=")
                                If s3.Length > 4 Then
                                    Dim soc As Integer
                                    soc = Convert.ToInt32(s3.Substring(4))
                                End If

                            Case s3.StartsWith("e=")
                                If s3.Length > 2 Then
                                    fuseenergy = Convert.ToInt32(s3.Substring(2))
                                Else
                                    fuseenergy = 0
                                End If
                            Case s3.StartsWith("awt=")
                                If s3.Length > 4 Then
                                    actualweldtime = Convert.ToInt32(s3.Substring(4))
                                Else
                                    actualweldtime = 0
                                End If
                            Case s3.StartsWith("ct=")
                                If s3.Length > 3 Then
                                    cooltime = Convert.ToInt32(s3.Substring(3))
                                Else
                                    cooltime = 0
                                End If
                            Case s3.StartsWith("pval=")
                                If s3.Length > 5 Then
                                    ' This overwrites the shared position flag that the GPS check
                                    ' at the end of this branch reads.
                                    ipositionvalid = s3.Substring(5, 1)
                                Else
                                    ipositionvalid = Nothing
                                End If


                            Case s3.StartsWith("lat=")
                                ' Unlike the "t=1" branch, pval is not checked here while parsing;
                                ' the check is done only when the cell is written.
                                If s3.Length > 4 And s3.Length <= 14 Then
                                    Try
                                        ilatitude = Convert.ToDecimal(s3.Substring(4))
                                    Catch
                                        ilatitude = 0
                                    End Try
                                Else
                                    ilatitude = 0
                                End If
                            Case s3.StartsWith("lon=")
                                If s3.Length > 4 And s3.Length <= 14 Then
                                    Try
                                        ilongitude = Convert.ToDecimal(s3.Substring(4))
                                    Catch
                                        ilongitude = 0
                                    End Try
                                Else
                                    ilongitude = 0
                                End If

                        End Select
                    Next

                    objRow.Cells(4).Value = errorcode

                    ' Shows energy when the record carries a nonzero "e=". Otherwise it shows the
                    ' weld current from the latest "t=2" record.
                    If fuseenergy = 0 Then
                        objRow.Cells(15).Value = iweldcurrent & " Amps"
                    Else
                        objRow.Cells(15).Value = fuseenergy & " Joules"
                    End If

                    ' The cool time is written only when above zero, so a missing or zero "ct="
                    ' leaves the cell empty until the final "***" pass.
                    If cooltime > 0 Then
                        objRow.Cells(11).Value = cooltime & "s"
                    End If

                    ' A positive actual weld time replaces the total weld time that a "t=2" record
                    ' wrote to the same cell.
                    If actualweldtime > 0 Then
                        objRow.Cells(10).Value = actualweldtime & "s"
                    End If


                    ' add gps information
                    If ipositionvalid = "1" And ilatitude <> 0 And ilongitude <> 0 And objRow.Cells(18).Value = Nothing Then
                        ' Reached only when pval is exactly "1" and cell 18 is still empty, so a
                        ' position written by the "t=1" record takes precedence.
                        Dim lat_long As String = ilatitude & " " & ilongitude
                        objRow.Cells(18).Value = lat_long
                    End If


                End If


                '' manufactuer 
                '' Fitting type
                '' Fitting Size

                Form1.ToolStripProgressBar1.Value += EncryptedLine.Length

                ' This runs after every record type, using the barcode text decoded most recently.
                ' Each label is 14 characters long, so the value starts 14 past the label and runs
                ' to the next CR. For example, "Manufacturer: ABC" followed by CR gives "ABC".
                If ibarcodedecoded.IndexOf("Manufacturer: ") >= 0 Then

                    Dim pos As Integer = ibarcodedecoded.IndexOf("Manufacturer: ")
                    Dim len As Integer
                    pos += 14
                    len = ibarcodedecoded.IndexOf(vbCr, pos)
                    ' The second argument to Substring is a length, so it is the CR position minus
                    ' the start position.
                    objRow.Cells(22).Value = ibarcodedecoded.Substring(pos, len - pos)

                End If

                ' Same extraction for the fitting type, into cell 23.
                If ibarcodedecoded.IndexOf("Fitting Type: ") >= 0 Then

                    Dim pos As Integer = ibarcodedecoded.IndexOf("Fitting Type: ")
                    Dim len As Integer
                    pos += 14
                    len = ibarcodedecoded.IndexOf(vbCr, pos)
                    objRow.Cells(23).Value = ibarcodedecoded.Substring(pos, len - pos)

                End If

                ' Same extraction for the fitting size, into cell 24.
                If ibarcodedecoded.IndexOf("Fitting Size: ") >= 0 Then


                    Dim pos As Integer = ibarcodedecoded.IndexOf("Fitting Size: ")
                    Dim len As Integer
                    pos += 14
                    len = ibarcodedecoded.IndexOf(vbCr, pos)
                    objRow.Cells(24).Value = ibarcodedecoded.Substring(pos, len - pos)

                End If

            Next

            ' replace null value
            For Each row As DataGridViewRow In Form1.DataGridView1.Rows
                For Each cell As DataGridViewCell In row.Cells
                    ' Every cell still empty after all records, including columns this method
                    ' never writes, gets "***".
                    If IsNothing(cell.Value) Then
                        cell.Value = "***"
                    End If
                Next
            Next

            ' Resets the progress bar once the whole file has been processed.
            Form1.ToolStripProgressBar1.Value = 0

        Catch ex As Exception
            ' The error is shown to the user and then the progress bar is reset. Rows added before
            ' the error stay in the grid.
            MessageBox.Show(String.Format("Process .ENC file error: {0}", ex.Message))
            Form1.ToolStripProgressBar1.Value = 0
        End Try

    End Sub

End Class
