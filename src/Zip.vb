Imports ICSharpCode.SharpZipLib.Zip

''' <summary>
''' Unpacks the update archive downloaded by FormDownload.
''' </summary>
Public Class Zip

    ''' <summary>
    ''' Extracts every entry of zipFile into folder, keeping the archive's subfolders.
    ''' </summary>
    Public Sub Unzip(ByVal zipFile As String, ByVal folder As String)
        Dim fz As New FastZip()
        fz.ExtractZip(zipFile, folder, "")
    End Sub

End Class
