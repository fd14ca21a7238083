' Holds a fixed table of nine media categories, each with a display name, a search address
' carrying a [keyword] token, a kind code and a column description string, all filled once by the
' constructor. Media2Combobox lists the names in a ComboBox, and GetMedia maps a chosen name back
' to its entry, so the combo text and the table names must stay spelled alike. The table belongs
' to each instance and is not changed after construction.
Option Strict On
Option Explicit On
Option Infer On

Public Class clsMedia
    ''' <summary>
    ''' Each entry is a value type, so GetMedia hands back a copy, and changes made to it do not
    ''' reach the table.
    ''' </summary>
    Public Structure StrucMedia
        Public Name As String
        Public SearchUrl As String
        Public Kind As String
        ''' <summary>
        ''' Declared with Dim inside a Structure, so the field is public. Its text is a
        ''' comma-separated list of entries, each a number, a column caption and a type word joined
        ''' by colons; the Name entry follows a comma and a space.
        ''' </summary>
        Dim col_info As String
    End Structure
    ''' <summary>
    ''' An upper bound of 8 gives nine slots, indexes 0 to 8. Adding a category means raising the
    ''' bound and filling all four fields in initMedia.
    ''' </summary>
    Dim a_media(8) As StrucMedia

    Private Sub initMedia()

        ' The order of this table sets both the order of the combo items and the entry GetMedia
        ' falls back to.
        a_media(0).Name = "iPhone Apps"
        a_media(1).Name = "iPad Apps"
        a_media(2).Name = "Music"
        a_media(3).Name = "Movie"
        a_media(4).Name = "TV Shows"
        a_media(5).Name = "Books"
        a_media(6).Name = "Podcasts"
        a_media(7).Name = "iTunes U"
        a_media(8).Name = "Music Video"

        a_media(0).col_info = "0:Media/AppID:Numeric,0:Media:String,25:Item:Numeric, 120:Name:String,50:Genre:String,60:Date:String,50:Price:String,0:Image URL:String,0:Media URL:String,0:Image URL Hi:String"
        a_media(1).col_info = "0:Media/AppID:Numeric,0:Media:String,25:Item:Numeric, 120:Name:String,50:Genre:String,60:Date:String,50:Price:String,0:Image URL:String,0:Media URL:String,0:Image URL Hi:String"
        a_media(2).col_info = "0:Media/AppID:Numeric,0:Media:String,25:Item:Numeric, 100:Name:String,0:Genre:String,0:HD Price:String,50:Price:String,100:Released:String,0:Image URL:String,0:Media URL:String,0:Image URL Hi:String"
        a_media(3).col_info = "0:Media/AppID:Numeric,0:Media:String,25:Item:Numeric, 100:Name:String,50:Genre:String,0:HD Price:String,0:Price:String,100:Released:String,0:Image URL:String,0:Media URL:String,0:Image URL Hi:String"
        a_media(4).col_info = "0:Media/AppID:Numeric,0:Media:String,25:Item:Numeric, 100:Name:String,50:Genre:String,50:HD Price:String,50:Price:String,0:Image URL:String,0:Media URL:String,0:Image URL Hi:String"
        a_media(5).col_info = "0:Media/AppID:Numeric,0:Media:String,25:Item:Numeric, 100:Name:String,0:Genre:String,0:HD Price:String,50:Price:String,100:Released:String,0:Image URL:String,0:Media URL:String,0:Image URL Hi:String"
        a_media(6).col_info = "0:Media/AppID:Numeric,0:Media:String,25:Item:Numeric, 100:Name:String,50:Artist:String,100:Genre:String,0:Image URL:String,0:Media URL:String,0:Image URL Hi:String"
        a_media(7).col_info = "0:Media/AppID:Numeric,0:Media:String,25:Item:Numeric, 100:Name:String,50:Artist:String,0:Image URL:String,0:Media URL:String,0:Image URL Hi:String"
        a_media(8).col_info = "0:Media/AppID:Numeric,0:Media:String,25:Item:Numeric, 100:Name:String,0:Genre:String,0:HD Price:String,50:Price:String,100:Released:String,0:Image URL:String,0:Media URL:String,0:Image URL Hi:String"

        ' Kind codes are not unique: entries 0 and 1 share one code, and so do entries 6 and 7.
        a_media(0).Kind = "11"
        a_media(1).Kind = "11"
        a_media(2).Kind = "2"
        a_media(3).Kind = "9"
        a_media(4).Kind = "7"
        a_media(5).Kind = "25"
        a_media(6).Kind = "4"
        a_media(7).Kind = "4"
        a_media(8).Kind = "5"


        a_media(0).SearchUrl = "http://ax.search.itunes.apple.com/WebObjects/MZSearch.woa/wa/search?entity=software&media=software&restrict=false&submit=seeAllLockups&term=[keyword]"
        a_media(1).SearchUrl = "http://ax.search.itunes.apple.com/WebObjects/MZSearch.woa/wa/search?entity=iPadSoftware&media=software&restrict=false&submit=seeAllLockups&term=[keyword]"
        a_media(2).SearchUrl = "http://ax.search.itunes.apple.com/WebObjects/MZSearch.woa/wa/search?entity=album&media=music&restrict=false&submit=seeAllLockups&term=[keyword]"
        a_media(3).SearchUrl = "http://ax.search.itunes.apple.com/WebObjects/MZSearch.woa/wa/search?entity=movie&media=movie&restrict=false&submit=seeAllLockups&term=[keyword]"
        a_media(4).SearchUrl = "http://ax.search.itunes.apple.com/WebObjects/MZSearch.woa/wa/search?entity=tvSeason&media=tvShow&restrict=false&submit=seeAllLockups&term=[keyword]"
        a_media(5).SearchUrl = "http://ax.search.itunes.apple.com/WebObjects/MZSearch.woa/wa/search?entity=ebook&media=books&restrict=false&submit=seeAllLockups&term=[keyword]"
        a_media(6).SearchUrl = "http://ax.search.itunes.apple.com/WebObjects/MZSearch.woa/wa/search?entity=podcast&media=podcast&restrict=false&submit=seeAllLockups&term=[keyword]"
        a_media(7).SearchUrl = "http://ax.search.itunes.apple.com/WebObjects/MZSearch.woa/wa/search?entity=iTunesUPodcast&media=iTunesU&restrict=false&submit=seeAllLockups&term=[keyword]"
        ' Music Video uses the same search address as Music at index 2.
        a_media(8).SearchUrl = "http://ax.search.itunes.apple.com/WebObjects/MZSearch.woa/wa/search?entity=album&media=music&restrict=false&submit=seeAllLockups&term=[keyword]"

    End Sub

    Public Sub Media2Combobox(mycombobox As ComboBox)
        ' Clearing first keeps repeated calls from adding the names twice.
        mycombobox.Items.Clear()

        For myCpt = 0 To Me.a_media.Length - 1
            ' Music Video is the last entry, so leaving it out keeps combo indexes 0 to 7 equal to
            ' table indexes 0 to 7.
            If Me.a_media(myCpt).Name <> "Music Video" Then
                mycombobox.Items.Add(Me.a_media(myCpt).Name)
            End If
        Next

        ' Selects iPhone Apps. After Clear the index is -1, so this assignment changes the
        ' selection and raises the combo's selection-changed event.
        mycombobox.SelectedIndex = 0 'by default
    End Sub

    ''' <summary>
    ''' Compares names case-insensitively, ignoring outer spaces, and returns the first entry that
    ''' matches. Any unknown name yields entry 0.
    ''' </summary>
    Function GetMedia(medianame As String) As StrucMedia
        ' Length - 2 is 7, so index 8 is never compared, and asking for "Music Video" returns
        ' entry 0.
        For myCpt = 0 To Me.a_media.Length - 2
            ' Example: " books " becomes "BOOKS", matches index 5, and returns the entry with kind
            ' "25".
            If Trim(UCase(medianame)) = Trim(UCase(Me.a_media(myCpt).Name)) Then
                Return Me.a_media(myCpt)
            End If

        Next
        'By default
        Return Me.a_media(0)

    End Function

    ''' <summary>
    ''' Filling the table here means every instance is ready before Media2Combobox or GetMedia is
    ''' called.
    ''' </summary>
    Sub New()
        initMedia()
    End Sub
End Class
