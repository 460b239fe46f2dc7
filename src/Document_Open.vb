''' <summary>
''' Opens a file or web page with the desktop's own program, as Process.Start(target) does on
''' Windows. Mono 6.8 on Linux finds xdg-open for Process.Start(target) but never runs it, so
''' there xdg-open is started directly, with the Windows path separators that smart save writes
''' turned round.
''' </summary>
Module Document_Open
    Sub Start(ByVal target As String)
        If Environment.OSVersion.Platform = PlatformID.Unix Then
            Process.Start("xdg-open", """" & target.Replace("\", "/") & """")
        Else
            Process.Start(target)
        End If
    End Sub
End Module
