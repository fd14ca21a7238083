''' <summary>
''' Runs one review extraction for the app_id and media the caller sets before showing the form.
''' Loading only starts Timer1, and its first tick passes the status list and both values to
''' obj_extract. The tick then sets up the review and summary tables, calls GetReview, sets
''' GB_change to True and closes the form. A key press or Cancel only sets GB_cancel.
''' </summary>
Public Class frm_extract_status

    Private _media As String
    Private _app_id As String

    Private Sub frm_extract_status_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        GB_cancel = True
    End Sub

    Private Sub frm_extract_status_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Starting the work from a timer lets the form appear before the blocking extraction
        ' begins.
        Timer1.Enabled = True
    End Sub

    Public Property media As String
        Get
            Return _media
        End Get
        Set(ByVal value As String)
            _media = value
        End Set
    End Property


    Public Property app_id As String
        Get
            Return _app_id
        End Get
        Set(ByVal value As String)
            _app_id = value
        End Set
    End Property

    Private Sub ExtractNow()
        obj_extract._status = lst_status
        obj_extract.app_id = _app_id
        obj_extract.media = _media
        obj_extract.InitReviewTable()
        obj_extract.InitSummaryTable()
        obj_extract.GetReview()

    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Me.Cursor = Cursors.WaitCursor
        ' The timer is turned off first, so later ticks cannot start the extraction again.
        Timer1.Enabled = False
        Call ExtractNow()
        Me.Cursor = Cursors.Default
        GB_change = True
        Me.Close()
    End Sub


    Private Sub lst_status_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles lst_status.SelectedIndexChanged

    End Sub

    Private Sub btn_cancel_Click(sender As System.Object, e As System.EventArgs) Handles btn_cancel.Click
        GB_cancel = True

    End Sub
End Class
