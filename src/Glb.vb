Module Glb

    ''' <summary>
    ''' What the BackgroundWorker in API.vb carries: the request's url and, once done, its reply.
    ''' </summary>
    Public Class bgwarg
        Public url As String
        Public response As String
    End Class

    ''' <summary>
    ''' Opens the url with the desktop's handler. Mono's shell execute fails for every url on
    ''' Linux, so there xdg-open is started with the url as its argument.
    ''' </summary>
    Public Sub OpenInBrowser(ByVal url As String)
        If Environment.OSVersion.Platform = PlatformID.Unix Then
            Process.Start(New ProcessStartInfo("xdg-open", """" & url & """") With {.UseShellExecute = False})
        Else
            Process.Start(url)
        End If
    End Sub

End Module
