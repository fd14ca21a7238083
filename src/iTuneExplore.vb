Imports System.Windows.Forms.Design

Public Class iTuneExplore

    Public Sub New()

    End Sub

    ''' <summary>
    ''' Always fetches the same fixed URL, because the media_url argument is reassigned before it is
    ''' used.
    ''' </summary>
    Public Sub DownloadLinkFromITune(ByVal media_url As String)
        media_url = "http://itunes.apple.com/WebObjects/MZStore.woa/wa/viewGrouping?id=38&s=143441"
        ' Util.GetItuneReviewData receives that URL and a second fixed string.
        Dim result As String = Util.GetItuneReviewData(media_url, "143441-1,5")
    End Sub


End Class
