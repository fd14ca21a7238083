''' <summary>
''' Edits review settings held in obj_config: a comma-separated list of country codes, the number of
''' reviews, the sort order and an ask-again flag. Load fills the country list and both combos
''' first, then ReadConfig checks the countries whose codes are saved. Country names in the list are
''' turned into codes through obj_StoreFront.GetCode when reading and when saving. SaveConfig
''' refuses an empty country selection, writes all values back and sets GB_change; Cancel writes
''' nothing and clears GB_change.
''' </summary>
Public Class frm_review_config

    Private Sub ReadConfig()
        Dim answer() As String
        Dim code As String
        Dim l_s_Number_of_Review As String
        Dim l_s_ask_again As String
        Dim n As Integer
        Dim c As Integer
        Dim l_s_interim_code As String
        Dim l_s_tmp As String
        Dim l_s_sort_by As String


        ' An empty code list means nothing is saved yet, so the form keeps the defaults from Load.
        ' A saved "US,DE" splits into the two codes matched below.
        code = obj_config.country_of_review
        If code = "" Then
            Exit Sub
        End If

        l_s_Number_of_Review = obj_config.number_of_review
        l_s_sort_by = obj_config.Sort_By


        l_s_ask_again = obj_config.ask_again

        ' Saved "No" checks the box; any other value, empty included, leaves it unchecked,
        ' mirroring SaveConfig.
        If l_s_ask_again = "No" Then
            chk_ask_again.Checked() = True
        Else
            chk_ask_again.Checked() = False
        End If

        answer = Split(code, ",")
        cmb_number_of_review.Text = l_s_Number_of_Review
        cmb_sort_by.Text = l_s_sort_by

        'Uncheck all countries
        CheckListView(lst_country, False)

        ' For each saved code, scans the items, converts each item's text to its code and checks
        ' the first match; codes with no matching item are ignored. The variable code is reused
        ' here for each item's code.
        For n = 0 To answer.Length - 1
            l_s_interim_code = answer(n)
            For c = 0 To lst_country.Items.Count - 1
                l_s_tmp = lst_country.Items(c).Text
                code = obj_StoreFront.GetCode(l_s_tmp).country_code
                If (l_s_interim_code = code) Then
                    lst_country.Items(c).Checked() = True
                    Exit For
                End If
            Next
        Next
        DisplayCount()
    End Sub

    Private Sub DisplayCount()
        Dim l_i_count As Integer

        l_i_count = lst_country.CheckedIndices.Count

        ' One checked gives "1 country checked."; zero or several use the plural text.
        If l_i_count = 1 Then
            lbl_count.Text = l_i_count & " country checked."
        Else
            lbl_count.Text = l_i_count & " countrys checked."
        End If
    End Sub

    Private Sub frm_review_config_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The list and combos must be filled before ReadConfig, which matches saved values against
        ' their contents.
        obj_StoreFront.Country2ListView(lst_country)

        obj_config.InitNumberOfReview(cmb_number_of_review)
        obj_config.InitSortBy(cmb_sort_by)
        Call ReadConfig()

    End Sub

    Private Sub btn_save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_save.Click
        SaveConfig()
    End Sub

    Private Sub SaveConfig()
        Dim l_i_Number As Integer
        Dim l_i_index As Integer
        Dim country As String
        Dim code As String
        Dim l_s_tmp As String
        Dim l_s_Number_of_Review As String
        Dim l_s_sort_by As String
        Dim l_s_ask_again As String

        code = ""
        l_s_Number_of_Review = ""
        l_s_ask_again = ""
        l_s_sort_by = ""

        ' Nothing is saved and the form stays open until at least one country is checked.
        If lst_country.CheckedIndices.Count = 0 Then
            MsgBox("Please check at least one country of review.")
            Exit Sub
        End If

        If chk_ask_again.Checked Then
            l_s_ask_again = "No"
        Else
            l_s_ask_again = "Yes"
        End If


        l_s_Number_of_Review = cmb_number_of_review.Text
        l_s_sort_by = cmb_sort_by.Text

        ' Codes are joined in CheckedIndices order with commas, e.g. items coded "US" and "DE"
        ' give "US,DE", the format ReadConfig splits.
        For l_i_Number = 0 To lst_country.CheckedIndices.Count - 1
            l_i_index = lst_country.CheckedIndices(l_i_Number)
            country = lst_country.Items(l_i_index).Text
            l_s_tmp = obj_StoreFront.GetCode(country).country_code

            If code = "" Then
                code = l_s_tmp
            Else
                code = code & "," & l_s_tmp
            End If
        Next

        obj_config.ask_again = l_s_ask_again
        obj_config.country_of_review = code

        'do not forget to set the value
        'do not forget to set the value
        'do not forget to set the value
        'do not forget to set the value
        obj_config.number_of_review = l_s_Number_of_Review
        obj_config.Sort_By = l_s_sort_by

        'This is a global flag,TOO COMPLICATED, but easy to code
        GB_change = True
        Me.Close()
    End Sub

    Private Sub btn_cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_cancel.Click
        ' Cancel leaves obj_config as it was and clears GB_change, the flag that SaveConfig sets
        ' True.
        GB_change = False
        Me.Close()
    End Sub

    Private Sub cmb_number_of_review_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmb_number_of_review.SelectedIndexChanged

    End Sub

    Private Sub lst_country_ItemChecked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ItemCheckedEventArgs) Handles lst_country.ItemChecked
        DisplayCount()
    End Sub

    Private Sub lst_country_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lst_country.SelectedIndexChanged

    End Sub


    Private Sub btn_country_check_all_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_country_check_all.Click
        ' Changing each item's Checked raises ItemChecked, so DisplayCount refreshes the count
        ' label.
        Call CheckListView(lst_country, True)

    End Sub

    Private Sub btn_country_uncheck_all_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_country_uncheck_all.Click
        Call CheckListView(lst_country, False)
    End Sub
End Class
