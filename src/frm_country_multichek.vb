''' <summary>
''' Lets the user choose countries of review from a checkable list. On load, obj_StoreFront fills
''' the list and obj_config restores the earlier checks. Check all, uncheck all and each single
''' check refresh the count label. Save refuses an empty selection and passes the list to
''' obj_config. GB_change becomes True only when that save succeeds, and False on cancel.
''' </summary>
Public Class frm_country_multichek

    Private Sub btn_save_Click(sender As System.Object, e As System.EventArgs) Handles btn_save.Click

        ' With nothing checked, the save call is skipped and the form stays open.
        If lst_country.CheckedIndices.Count = 0 Then
            MsgBox("Please check at least one country of review.")
            Exit Sub
        End If

        ' If the save reports failure, the form stays open and GB_change is left unchanged.
        If obj_config.SaveCountryOfReview(lst_country) Then
            GB_change = True
            Me.Close()
        End If

    End Sub

    Private Sub InitList()

        With obj_StoreFront
            .Country2ListView(lst_country)
        End With

        lst_country.Alignment = ListViewAlignment.Top
        lst_country.AutoArrange = True

        ' Runs after Country2ListView, so the restored checks have items to land on.
        obj_config.RestoreCountrySelection(lst_country)

    End Sub

    Private Sub frm_country_multichek_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call InitList()

    End Sub

    Private Sub btn_cancel_Click(sender As System.Object, e As System.EventArgs) Handles btn_cancel.Click
        GB_change = False
        Me.Close()
    End Sub

    Private Sub btn_country_check_all_Click(sender As System.Object, e As System.EventArgs) Handles btn_country_check_all.Click
        Call CheckListView(lst_country, True)
        Call DisplayCount()

    End Sub

    Private Sub btn_country_uncheck_all_Click(sender As System.Object, e As System.EventArgs) Handles btn_country_uncheck_all.Click
        Call CheckListView(lst_country, False)
        Call DisplayCount()

    End Sub


    Private Sub lst_country_ItemChecked(sender As System.Object, e As System.Windows.Forms.ItemCheckedEventArgs) Handles lst_country.ItemChecked
        Call DisplayCount()
    End Sub

    Private Sub lst_country_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles lst_country.SelectedIndexChanged


    End Sub

    Private Sub DisplayCount()
        Dim checked_count As Integer = lst_country.CheckedIndices.Count

        ' Only exactly one gets the singular wording, so zero and larger counts use the plural.
        If checked_count = 1 Then
            lbl_count.Text = checked_count & " country checked."
        Else
            lbl_count.Text = checked_count & " countrys checked."
        End If
    End Sub

End Class
