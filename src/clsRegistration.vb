' Keeps a license key in the per-user application settings store under section "Data", key
' "SerialKey". A key is checked by decrypting it with DeCryptNow and GB_Master_Key and requiring
' the result to read as a number from 1 to 10000. The RegisterNow overloads validate before
' saving, IsRegistered reloads the stored key into the field on each call, and ClearLicense
' removes both the stored copy and the in-memory copy.
Option Strict On
Option Explicit On
Option Infer On

Public Class clsRegistration

    Private _SerialNumber As String
    Public Property SerialNumber As String
        Get
            Return Me._SerialNumber
        End Get
        Set(ByVal value As String)
            Me._SerialNumber = value
        End Set
    End Property

    ''' <summary>
    ''' Uses the key already set through SerialNumber. An empty key returns False through Exit
    ''' Function because the result was preset to False, and any exception from decrypting or saving
    ''' also gives False.
    ''' </summary>
    Function RegisterNow() As Boolean
        Try
            RegisterNow = False
            If Me._SerialNumber = "" Then Exit Function
            If IsValid(Me._SerialNumber) = True Then
                SaveSetting(GB_app_name, "Data", "SerialKey", Me._SerialNumber)
            Else
                Return False
            End If
        Catch ex As Exception
            Return False
        End Try
        Return True
    End Function


    Function RegisterNow(_key As String) As Boolean
        Try
            If IsValid(_key) = True Then
                SaveSetting(GB_app_name, "Data", "SerialKey", _key)
                ' The field changes only after the save succeeds, so a rejected key leaves the
                ' previous key in place.
                Me._SerialNumber = _key
            Else
                Return False
            End If
        Catch ex As Exception
            Return False
        End Try
        Return True
    End Function

    Function IsValid(Key As String) As Boolean
        If Key = "" Then Return False
        ' Val reads only the leading numeric part. Decrypted text "42abc" gives 42 and passes,
        ' while text with no leading digits gives 0 and fails.
        Dim myFunctionKey As Integer = CInt(Val(DeCryptNow(Key, GB_Master_Key)))
        If myFunctionKey >= 1 And myFunctionKey <= 10000 Then
            Return True
        Else
            Return False
        End If
    End Function
    Function IsRegistered() As Boolean

        Me._SerialNumber = GetSetting(GB_app_name, "Data", "SerialKey", "")
        If Me._SerialNumber = "" Then
            Return (False)
        End If

        Dim myFunctionKey As Integer = CInt(Val(DeCryptNow(Me._SerialNumber, GB_Master_Key)))
        If myFunctionKey >= 1 And myFunctionKey <= 10000 Then
            Return (True)
        Else
            Return (False)
        End If

    End Function

    Function ClearLicense() As Boolean
        Try
            ' DeleteSetting throws when the key is absent, so clearing an unregistered copy
            ' returns False and leaves the field as it was.
            DeleteSetting(GB_app_name, "Data", "SerialKey")
            Me._SerialNumber = ""
        Catch ex As Exception
            Return (False)
        End Try
        Return (True)
    End Function
End Class
