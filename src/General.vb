' Holds application-wide globals; ValidateLIcentype sets the full-version flag and its display
' label from the registration check, so both keep their defaults until it runs.
Imports System
Imports System.Windows.Forms

Module General
    Public GB_continue As Boolean
    Public GB_is_full_version As Boolean = False
    Public GB_Success As Boolean
    Public GB_version As String
    Public GB_version_only As String
    Public GB_app_name As String
    Public GB_License_type As String

    Public Sub ValidateLIcentype()
        ' Both branches set both globals, so calling this again after the registration state
        ' changes leaves the flag and the label consistent.
        If (obj_Registration.IsRegistered) Then
            GB_is_full_version = True
            GB_License_type = "[Full Version]"
        Else
            GB_is_full_version = False
            GB_License_type = "[Free Version: able to view last 40 comments at a time]"
        End If


    End Sub

    ''' <summary>
    ''' Wraps Application.DoEvents, which processes pending window messages so the form can repaint
    ''' and respond during long work on the UI thread.
    ''' </summary>
    Public Sub doEvents()
        Application.DoEvents()
    End Sub
End Module
