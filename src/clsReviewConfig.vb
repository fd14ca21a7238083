' Wraps the review options kept in the application settings store under section "Config" as
' properties. Several getters write a default when the key is missing, so the read after that
' returns the default. Sort_By_Int turns the stored Sort_By label into a number from 1 to 4, and
' the Init methods fill ComboBoxes with the allowed labels and show the stored one. The country
' selection makes a round trip through a ListView by way of obj_StoreFront.GetCode. ResetSetting
' deletes every key, so the defaults come back on later reads.
Option Strict On
Option Explicit On
Option Infer On

Public Class clsReviewConfig
    ''' <summary>
    ''' Holds a comma-separated list of country codes. A missing or empty value is replaced by "USA"
    ''' on read, so an empty list saved by SaveCountryOfReview reads back as "USA".
    ''' </summary>
    Public Property country_of_review As String
        Get
            Dim myval As String = GetSetting(GB_app_name, "Config", "Country_of_Review", "")
            If myval = "" Then
                SaveSetting(GB_app_name, "Config", "Country_of_Review", "USA")
            End If
            Return GetSetting(GB_app_name, "Config", "Country_of_Review", "")
        End Get
        Set(ByVal value As String)
            SaveSetting(GB_app_name, "Config", "Country_of_Review", value)
        End Set
    End Property

    Public Property number_of_review As String
        Get
            Dim myval As String = GetSetting(GB_app_name, "Config", "Number_of_Review", "")
            If myval = "" Then
                SaveSetting(GB_app_name, "Config", "Number_of_Review", "Last 10")
            End If
            Return GetSetting(GB_app_name, "Config", "Number_of_Review", "")
        End Get
        Set(ByVal value As String)
            SaveSetting(GB_app_name, "Config", "Number_of_Review", value)
        End Set
    End Property

    ''' <summary>
    ''' GetSetting gets no default here, so an unset key reads as "" and nothing is written.
    ''' </summary>
    Public Property ask_again As String
        Get

            Return GetSetting(GB_app_name, "Config", "Ask_Again")
        End Get
        Set(ByVal value As String)
            SaveSetting(GB_app_name, "Config", "Ask_Again", value)
        End Set
    End Property

    ''' <summary>
    ''' Unlike the other getters, the first read returns the default literal instead of reading it
    ''' back from the store.
    ''' </summary>
    Public Property StoreFrontCountry As String
        Get
            Dim myval As String = GetSetting(GB_app_name, "Config", "StoreFrontCountry", "")
            If myval = "" Then
                SaveSetting(GB_app_name, "Config", "StoreFrontCountry", "United States")
                Return "United States"
            Else
                Return GetSetting(GB_app_name, "Config", "StoreFrontCountry", "")
            End If
        End Get
        Set(ByVal value As String)
            SaveSetting(GB_app_name, "Config", "StoreFrontCountry", value)
        End Set
    End Property

    Private _sort_by_int As Integer
    ''' <summary>
    ''' Get recomputes the number from Sort_By on every read, so a value given to Set is overwritten
    ''' on the next read and is never stored. Example: "Most Critical" gives 3, and an unknown label
    ''' gives 4, the same as "Most Recent".
    ''' </summary>
    Public Property Sort_By_Int As Integer
        Get
            Select Case Sort_By
                Case "Most Helpful"
                    Me._sort_by_int = 1
                Case "Most Favorable"
                    Me._sort_by_int = 2
                Case "Most Critical"
                    Me._sort_by_int = 3
                Case "Most Recent"
                    Me._sort_by_int = 4
                Case Else
                    Me._sort_by_int = 4
            End Select
            Return (Me._sort_by_int)
        End Get
        Set(ByVal value As Integer)
            Me._sort_by_int = value
        End Set
    End Property

    Public Property Sort_By As String

        Get
            Dim myval As String = GetSetting(GB_app_name, "Config", "Sort_By", "")
            If myval = "" Then
                SaveSetting(GB_app_name, "Config", "Sort_By", "Most Recent")
            End If
            Return GetSetting(GB_app_name, "Config", "Sort_By", "")
        End Get

        Set(ByVal value As String)
            SaveSetting(GB_app_name, "Config", "Sort_By", value)
        End Set
    End Property

    Public Sub InitSortBy(mycombo As ComboBox)
        mycombo.Items.Clear()
        ' These labels must match the Select Case in Sort_By_Int word for word, or a chosen label
        ' maps to 4.
        mycombo.Items.Add("Most Helpful")
        mycombo.Items.Add("Most Favorable")
        mycombo.Items.Add("Most Critical")
        mycombo.Items.Add("Most Recent")

        If Sort_By = "" Then Sort_By = "Most Recent"
        mycombo.Text = Sort_By
    End Sub
    Public Sub InitNumberOfReview(mycombo As ComboBox)
        mycombo.Items.Clear()
        ' A registered copy offers six choices. An unregistered copy gets only "Last 10", which is
        ' saved over any larger choice kept from an earlier registered period.
        If obj_Registration.IsRegistered Then
            mycombo.Items.Add("Last 10")
            mycombo.Items.Add("Last 20")
            mycombo.Items.Add("Last 30")
            mycombo.Items.Add("Last 40")
            mycombo.Items.Add("Last 50")
            mycombo.Items.Add("All")

            If number_of_review = "" Then number_of_review = "Last 20"
            mycombo.Text = number_of_review
        Else
            mycombo.Items.Add("Last 10")
            number_of_review = "Last 10"
            mycombo.Text = number_of_review
        End If

    End Sub
    Sub New()

    End Sub

    ''' <summary>
    ''' Matches items by their Text, while SaveCountryOfReview reads each item's Tag. Both must give
    ''' the same code through GetCode for a saved selection to come back.
    ''' </summary>
    Public Sub RestoreCountrySelection(mylist As ListView)
        If Me.country_of_review = "" Then Exit Sub
        Dim myCountryCode = Split(Me.country_of_review, ",")
        CheckListView(mylist, False)
        'Ok, now let's reset all the country
        For myCpt = 0 To myCountryCode.Length - 1
            Dim myCode = myCountryCode(myCpt)
            ' Only the first item whose code matches is checked, and a stored code with no
            ' matching item is skipped. Each code scans the whole list, so the work grows with
            ' codes times items.
            For myCptList = 0 To mylist.Items.Count - 1
                Dim myTitle = mylist.Items(myCptList).Text
                Dim myRetrievedCode = obj_StoreFront.GetCode(myTitle).country_code
                If myCode = myRetrievedCode Then
                    mylist.Items(myCptList).Checked = True
                    Exit For
                End If
            Next

        Next
    End Sub

    Public Function SaveCountryOfReview(mylist As ListView) As Boolean
        Dim myCode As String = ""
        Try

            ' Codes are joined in checked-index order: two checked items whose codes are A and B
            ' save "A,B", and no checked items save "".
            For myCpt = 0 To mylist.CheckedIndices.Count - 1
                Dim myindice = mylist.CheckedIndices(myCpt)
                Dim myCountryName = CStr(mylist.Items(myindice).Tag)

                Dim myStoreFront = obj_StoreFront.GetCode(myCountryName)
                Dim myCountryCode = myStoreFront.country_code

                If myCode = "" Then
                    myCode = myCountryCode
                Else
                    myCode = myCode & "," & myCountryCode
                End If
            Next
            ' The value is saved only after every item has been read, so an exception from GetCode
            ' keeps the old value and returns False.
            Me.country_of_review = myCode
        Catch ex As Exception
            Return (False)
        End Try
        Return (True)
    End Function
    ''' <summary>
    ''' Each delete has its own Try because DeleteSetting throws for a missing key, so one absent
    ''' key does not stop the later deletes. The getters write their defaults back on the next read.
    ''' </summary>
    Public Sub ResetSetting()
        Try
            DeleteSetting(GB_app_name, "Config", "Country_of_Review")
        Catch ex As Exception

        End Try
        Try
            DeleteSetting(GB_app_name, "Config", "Number_of_Review")
        Catch ex As Exception

        End Try

        Try
            DeleteSetting(GB_app_name, "Config", "Ask_Again")
        Catch ex As Exception

        End Try

        Try
            DeleteSetting(GB_app_name, "Config", "StoreFrontCountry")
        Catch ex As Exception

        End Try

        Try
            DeleteSetting(GB_app_name, "Config", "Sort_By")
        Catch ex As Exception

        End Try

    End Sub

End Class
