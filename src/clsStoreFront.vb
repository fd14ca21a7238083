Imports System.Net
Imports System.Xml
Imports System.IO

Public Class clsStoreFront

    ''' <summary>
    ''' One store front per Row of the embedded StoreFront resource; ReadXML fills the fields by the
    ''' position of each child element, not by its name.
    ''' </summary>
    Public Structure StrucStoreFront

        Dim country_code As String
        Dim country_name As String
        Dim store_front_id As String
        Dim store_front As String
        Dim info As String
        Dim image_hi As String
        Dim image_low As String
        Dim store_front_url As String
        ''' <summary>
        ''' Grouping key used by Zone2Array and Country2ListView.
        ''' </summary>
        Dim zone As String
        ''' <summary>
        ''' The country name cut to its first 15 characters.
        ''' </summary>
        Dim country_name_display As String

    End Structure

    Private mvar_CountryURL As String
    ''' <summary>
    ''' One entry per /Table/Row in resource order, filled once by the constructor.
    ''' </summary>
    Private a_storeFront() As StrucStoreFront
    ''' <summary>
    ''' Zone names in the order they are first met, with consecutive repeats dropped by Zone2Array.
    ''' </summary>
    Private a_zone() As String
    ''' <summary>
    ''' Starts as the text of the resource's StoreFrontCountry node; callers may overwrite it
    ''' through CountryOfStoreFront.
    ''' </summary>
    Private mvar_CountryOfStoreFront As String

    Property CountryOfStoreFront() As String
        Get
            Return Me.mvar_CountryOfStoreFront
        End Get
        Set(ByVal Value As String)
            Me.mvar_CountryOfStoreFront = Value
        End Set
    End Property

    ''' <summary>
    ''' Adds one flag per row, keyed by country code and in array order, so flag j sits at image
    ''' index j, the index Country2ListView gives each item; it needs the PNG files that
    ''' DownloadFlag saves, because Image.FromFile throws when a file is missing.
    ''' </summary>
    Public Sub InitImageList(ByVal imglist As ImageList)

        For j As Integer = 0 To Me.a_storeFront.Length - 1

            Dim local_file As String = Util.App_Path & "img\" & Me.a_storeFront(j).country_code & ".png"
            imglist.Images.Add(Me.a_storeFront(j).country_code, Image.FromFile(local_file))
        Next

    End Sub

    Public Sub DownloadFlag()

        Dim local_folder, local_file, flag_url As String
        Dim i As Integer

        ' The img folder under the application path is created when missing, and each flag is
        ' saved there as the country code plus ".png".
        local_folder = App_Path() & "img"
        If Not Directory.Exists(local_folder) Then
            Directory.CreateDirectory(local_folder)
        End If

        For i = 0 To a_storeFront.Length - 1
            ' The low-resolution image URL is the one fetched; DownloadFile shows no UI and allows
            ' each download up to 100000 ms before timing out.
            flag_url = a_storeFront(i).image_low
            local_file = local_folder & "\" & a_storeFront(i).country_code & ".png"
            ' The last argument overwrites a flag left by an earlier download.
            My.Computer.Network.DownloadFile(flag_url, local_file, "", "", False, 100000, True)
        Next

    End Sub

    Private mvar_storefront_label As System.Windows.Forms.LinkLabel
    Property StoreFrontLabel() As System.Windows.Forms.LinkLabel

        Get
            Return Me.mvar_storefront_label
        End Get
        Set(ByVal Value As System.Windows.Forms.LinkLabel)
            Me.mvar_storefront_label = Value
        End Set

    End Property

    Property CountryURL() As String

        Get
            Return Me.mvar_CountryURL
        End Get

        Set(ByVal Value As String)
            Me.mvar_CountryURL = Value
        End Set

    End Property

    ''' <summary>
    ''' Puts the current country on the label as both its text and its Tag; StoreFrontLabel must be
    ''' set before this runs.
    ''' </summary>
    Private Sub DisplayCountryStoreFront()

        mvar_storefront_label.Text = Me.mvar_CountryOfStoreFront
        mvar_storefront_label.Tag = Me.mvar_CountryOfStoreFront

    End Sub

    Private Function GetResourceStoreFront()

        ' Wraps the bytes of the embedded StoreFront resource in a stream so that XmlDocument can
        ' load them without a file on disk.
        Return New MemoryStream(My.Resources.StoreFront)

    End Function

    Private Sub ReadXML()

        Dim i As Integer

        Dim xmldoc As XmlDocument = New XmlDocument
        With xmldoc
            .Load(GetResourceStoreFront)
        End With

        Dim nodes As XmlNodeList = xmldoc.SelectNodes("/Table/StoreFrontCountry")
        Dim node As XmlNode
        ' If more than one StoreFrontCountry node exists, the last one wins.
        For Each node In nodes
            mvar_CountryOfStoreFront = node.ChildNodes.Item(0).InnerText
        Next

        nodes = xmldoc.SelectNodes("/Table/Row")
        ' The array is sized to the row count; zero rows give an empty array.
        ReDim a_storeFront(nodes.Count - 1)
        i = 0
        For Each node In nodes
            With a_storeFront(i)
                ' Children are read by index 0 to 8, so each Row must list its nine elements in
                ' this order; a row with fewer children throws here.
                .country_code = node.ChildNodes.Item(0).InnerText
                .country_name = node.ChildNodes.Item(1).InnerText
                .store_front_id = node.ChildNodes.Item(2).InnerText
                .store_front = node.ChildNodes.Item(3).InnerText
                .info = node.ChildNodes.Item(4).InnerText
                .image_hi = node.ChildNodes.Item(5).InnerText
                .image_low = node.ChildNodes.Item(6).InnerText
                .store_front_url = node.ChildNodes.Item(7).InnerText
                .zone = node.ChildNodes.Item(8).InnerText
                ' For example, "United Arab Emirates" becomes "United Arab Emi", while shorter
                ' names stay whole.
                .country_name_display = Mid(.country_name, 1, 15)
            End With
            i += 1
        Next

    End Sub

    ''' <summary>
    ''' Each zone is compared only with the zone of the row before it, so rows must be grouped by
    ''' zone; zones A, A, B, A give a_zone = A, B, A.
    ''' </summary>
    Private Sub Zone2Array()

        Dim my_zone As String
        Dim c, i As Integer
        Dim tmp_zone As String
        my_zone = "" : c = 0

        For i = 0 To Me.a_storeFront.Length - 1

            tmp_zone = a_storeFront(i).zone
            ' Because my_zone starts empty, the first row's zone is taken unless that zone is
            ' itself empty.
            If tmp_zone <> my_zone Then
                ReDim Preserve a_zone(c)
                a_zone(c) = tmp_zone
                c = c + 1
            End If
            my_zone = tmp_zone
        Next

    End Sub

    ''' <summary>
    ''' Finds the row by country name, falling back to row 0, downloads its low-resolution flag and
    ''' returns a 32x32 copy; any failure is logged and Nothing is returned.
    ''' </summary>
    Function GetFlagImage(ByVal country_name As String) As Image

        Dim url As String
        url = GetCode(country_name).image_low
        Try
            Dim wc As WebClient = New WebClient
            Dim bmp As Bitmap = New Bitmap(New MemoryStream(wc.DownloadData(url)))
            Dim newSize As Size = New Size(32, 32)
            ' Only the resized copy is kept, so the download and the original are released.
            Dim flag As Image = Util.ResizeImage(bmp, newSize, True)
            bmp.Dispose()
            wc.Dispose()
            Return flag
        Catch ex As Exception
            Util.ErrorLog("Error in :" & System.Reflection.MethodBase.GetCurrentMethod.Name & vbCrLf & ex.Message)
        End Try

        Return Nothing

    End Function

    Public Sub Country2ListView(ByVal mylist As ListView)

        Dim i, j As Integer

        ' One group per entry of a_zone, each with the zone as both its key and its header.
        Dim my_group(a_zone.Length - 1) As ListViewGroup

        For i = 0 To a_zone.Length - 1

            Dim my_zone As String = a_zone(i)
            my_group(i) = New ListViewGroup(my_zone, my_zone)
            mylist.Groups.Add(my_group(i))

            ' Every row is scanned for every zone, which places each country under its own zone's
            ' group.
            For j = 0 To Me.a_storeFront.Length - 1
                If Me.a_storeFront(j).zone = my_zone Then

                    Dim name As String = Mid(Me.a_storeFront(j).country_name, 1, 15)
                    ' The item text is the 15-character name and its image index is j, while the
                    ' Tag and tooltip hold the full name, which is the value GetCode matches.
                    Dim lst As ListViewItem = mylist.Items.Add(name, j)
                    lst.Tag = Me.a_storeFront(j).country_name
                    lst.Group = my_group(i)
                    lst.ToolTipText = Me.a_storeFront(j).country_name
                End If
            Next

        Next

        mylist.View = View.SmallIcon

    End Sub

    ''' <summary>
    ''' Returns the first row whose code equals the argument; an unknown code gets row 0 instead of
    ''' an error.
    ''' </summary>
    Function GetCodeByCountryCode(ByVal country_code As String) As StrucStoreFront

        For i As Integer = 0 To Me.a_storeFront.Length - 1
            If Me.a_storeFront(i).country_code = country_code Then
                Return a_storeFront(i)
            End If
        Next

        Return a_storeFront(0)

    End Function

    ''' <summary>
    ''' Returns the first row whose country name equals the argument; an unknown name gets row 0.
    ''' </summary>
    Function GetCode(ByVal country_name As String) As StrucStoreFront

        For i As Integer = 0 To Me.a_storeFront.Length - 1
            If Me.a_storeFront(i).country_name = country_name Then
                Return a_storeFront(i)
            End If
        Next

        Return a_storeFront(0)
    End Function

    Public Sub Country2Combobox(ByVal mycombo As ComboBox)

        Dim i As Integer

        For i = 0 To Me.a_storeFront.Length - 1
            mycombo.Items.Add(Me.a_storeFront(i).country_name)
        Next

        ' Preselects the second entry, so at least two rows are needed or setting SelectedIndex
        ' throws.
        mycombo.SelectedIndex = 1

    End Sub

    Public Sub New()

        ' ReadXML must run first, because Zone2Array reads the rows it builds.
        ReadXML()
        Zone2Array()

    End Sub

End Class
