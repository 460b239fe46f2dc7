''' <summary>
''' Decodes a 24-digit electrofusion fitting barcode into the manufacturer, fitting type and
''' fitting size lines that ProcessNewFile and AES_Decrypt show and read.
''' </summary>
Public Class Barcode_Decode

    ''' <summary>
    ''' Digits 1-2 are the maker's letter (01 = A … 26 = Z), digits 3-4 the fitting type's letter by
    ''' the same code and digits 9-11 the diameter in mm; each line ends in vbCr. The "_" that
    ''' AES_Decrypt puts before the code is dropped first. Any other text gives one line without
    ''' those labels.
    ''' </summary>
    Public Shared Function Decode(ByVal barcode As String) As String
        Dim code As String = barcode
        If code.StartsWith("_") Then code = code.Substring(1)
        If code.Length <> 24 OrElse Not code.All(AddressOf Char.IsDigit) Then
            Return "Barcode not decoded: " & barcode
        End If

        Dim FittingType As String = Chr(64 + CInt(code.Substring(2, 2)))
        Select Case FittingType
            Case "C" : FittingType = "Coupler"
            Case "E" : FittingType = "Elbow"
            Case "T" : FittingType = "Tee"
            Case "R" : FittingType = "Reducer"
            Case "S" : FittingType = "Saddle"
            Case "P" : FittingType = "Tapping Tee"
        End Select

        Return "Manufacturer: " & Chr(64 + CInt(code.Substring(0, 2))) & vbCr &
            "Fitting Type: " & FittingType & vbCr &
            "Fitting Size: " & CInt(code.Substring(8, 3)) & "mm" & vbCr
    End Function
End Class
