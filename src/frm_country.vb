''' <summary>
''' Country picker that returns its choice through the globals GB_value and GB_change. On load,
''' obj_StoreFront fills lst_country and SelectList highlights the entry matching
''' CountryOfStoreFront, so that property must be set before the form loads. Select or double-click
''' stores the chosen item's Tag in GB_value, sets GB_change True and closes. Cancel sets GB_change
''' False. Closing any other way leaves both globals unchanged.
''' </summary>
Public Class frm_country
    Public Property CountryOfStoreFront() As String
        Get
            CountryOfStoreFront = mvar_CountryOfStoreFront
        End Get
        Set(ByVal value As String)
            mvar_CountryOfStoreFront = value
        End Set
    End Property
    Private mvar_CountryOfStoreFront As String 'local copy

    Private Sub SelectList()
        Dim i As Integer
        For i = 0 To lst_country.Items.Count - 1
            ' The match is an exact comparison on item Text and stops at the first hit. With no
            ' match, nothing is preselected.
            If lst_country.Items(i).Text = mvar_CountryOfStoreFront Then
                lst_country.Items(i).Selected = True
                lst_country.Items(i).EnsureVisible()
                Exit For
            End If
        Next
    End Sub

    Private Sub btn_select_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_select.Click
        Selection()
    End Sub
    Private Sub Selection()
        Dim idx As Integer
        Dim selected_value As String
        ' With nothing selected, the form stays open and the globals are not touched.
        If lst_country.SelectedIndices.Count = 0 Then Exit Sub
        idx = lst_country.SelectedIndices(0)
        ' The item's Tag is returned, not its displayed Text, so the stored value can differ from
        ' what the user saw.
        selected_value = CStr(lst_country.Items(idx).Tag)
        GB_value = selected_value
        GB_change = True
        Me.Close()
    End Sub

    Private Sub frm_country_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        obj_StoreFront.Country2ListView(lst_country)
        SelectList()
    End Sub

    Private Sub btn_cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_cancel.Click
        GB_change = False
        Me.Close()
    End Sub

    Private Sub lst_country_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lst_country.DoubleClick
        Selection()
    End Sub

    Private Sub lst_country_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lst_country.SelectedIndexChanged

    End Sub
End Class
