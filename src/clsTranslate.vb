''' <summary>
''' Keeps a fixed table of 65 languages, with index 0 holding "auto" / "Detect language"; the
''' constructor sizes the array to indexes 0–64 before InitCode writes a code and a display name at
''' each index. GetCode maps a display name to its code while ignoring case and surrounding spaces,
''' and falls back to "en", so " french " gives "fr" and "Klingon" gives "en". Language2Combobox
''' adds the names in table order, so a combo index equals the table index. ConstructTranslateURL
''' percent-escapes the text after "#from/to/", so "a b" from en to fr ends in "#en/fr/a%20b".
''' </summary>
Public Class clsTranslate

    Public Structure strucLanguage

        Dim code As String
        Dim language As String
    End Structure

    Private a_language() As strucLanguage

    Private Sub InitCode()

        Me.a_language(0).code = "auto"
        Me.a_language(1).code = "af"
        Me.a_language(2).code = "sq"
        Me.a_language(3).code = "ar"
        Me.a_language(4).code = "hy"
        Me.a_language(5).code = "az"
        Me.a_language(6).code = "eu"
        Me.a_language(7).code = "be"
        Me.a_language(8).code = "bn"
        Me.a_language(9).code = "bg"
        Me.a_language(10).code = "ca"
        Me.a_language(11).code = "zh-CN"
        Me.a_language(12).code = "hr"
        Me.a_language(13).code = "cs"
        Me.a_language(14).code = "da"
        Me.a_language(15).code = "nl"
        Me.a_language(16).code = "en"
        Me.a_language(17).code = "eo"
        Me.a_language(18).code = "et"
        Me.a_language(19).code = "tl"
        Me.a_language(20).code = "fi"
        Me.a_language(21).code = "fr"
        Me.a_language(22).code = "gl"
        Me.a_language(23).code = "ka"
        Me.a_language(24).code = "de"
        Me.a_language(25).code = "el"
        Me.a_language(26).code = "gu"
        Me.a_language(27).code = "ht"
        Me.a_language(28).code = "iw"
        Me.a_language(29).code = "hi"
        Me.a_language(30).code = "hu"
        Me.a_language(31).code = "is"
        Me.a_language(32).code = "id"
        Me.a_language(33).code = "ga"
        Me.a_language(34).code = "it"
        Me.a_language(35).code = "ja"
        Me.a_language(36).code = "kn"
        Me.a_language(37).code = "ko"
        Me.a_language(38).code = "la"
        Me.a_language(39).code = "lv"
        Me.a_language(40).code = "lt"
        Me.a_language(41).code = "mk"
        Me.a_language(42).code = "ms"
        Me.a_language(43).code = "mt"
        Me.a_language(44).code = "no"
        Me.a_language(45).code = "fa"
        Me.a_language(46).code = "pl"
        Me.a_language(47).code = "pt"
        Me.a_language(48).code = "ro"
        Me.a_language(49).code = "ru"
        Me.a_language(50).code = "sr"
        Me.a_language(51).code = "sk"
        Me.a_language(52).code = "sl"
        Me.a_language(53).code = "es"
        Me.a_language(54).code = "sw"
        Me.a_language(55).code = "sv"
        Me.a_language(56).code = "ta"
        Me.a_language(57).code = "te"
        Me.a_language(58).code = "th"
        Me.a_language(59).code = "tr"
        Me.a_language(60).code = "uk"
        Me.a_language(61).code = "ur"
        Me.a_language(62).code = "vi"
        Me.a_language(63).code = "cy"
        Me.a_language(64).code = "yi"

        Me.a_language(0).language = "Detect language"
        Me.a_language(1).language = "Afrikaans"
        Me.a_language(2).language = "Albanian"
        Me.a_language(3).language = "Arabic"
        Me.a_language(4).language = "Armenian"
        Me.a_language(5).language = "Azerbaijani"
        Me.a_language(6).language = "Basque"
        Me.a_language(7).language = "Belarusian"
        Me.a_language(8).language = "Bengali"
        Me.a_language(9).language = "Bulgarian"
        Me.a_language(10).language = "Catalan"
        Me.a_language(11).language = "Chinese"
        Me.a_language(12).language = "Croatian"
        Me.a_language(13).language = "Czech"
        Me.a_language(14).language = "Danish"
        Me.a_language(15).language = "Dutch"
        Me.a_language(16).language = "English"
        Me.a_language(17).language = "Esperanto"
        Me.a_language(18).language = "Estonian"
        Me.a_language(19).language = "Filipino"
        Me.a_language(20).language = "Finnish"
        Me.a_language(21).language = "French"
        Me.a_language(22).language = "Galician"
        Me.a_language(23).language = "Georgian"
        Me.a_language(24).language = "German"
        Me.a_language(25).language = "Greek"
        Me.a_language(26).language = "Gujarati"
        Me.a_language(27).language = "Haitian Creole"
        Me.a_language(28).language = "Hebrew"
        Me.a_language(29).language = "Hindi"
        Me.a_language(30).language = "Hungarian"
        Me.a_language(31).language = "Icelandic"
        Me.a_language(32).language = "Indonesian"
        Me.a_language(33).language = "Irish"
        Me.a_language(34).language = "Italian"
        Me.a_language(35).language = "Japanese"
        Me.a_language(36).language = "Kannada"
        Me.a_language(37).language = "Korean"
        Me.a_language(38).language = "Latin"
        Me.a_language(39).language = "Latvian"
        Me.a_language(40).language = "Lithuanian"
        Me.a_language(41).language = "Macedonian"
        Me.a_language(42).language = "Malay"
        Me.a_language(43).language = "Maltese"
        Me.a_language(44).language = "Norwegian"
        Me.a_language(45).language = "Persian"
        Me.a_language(46).language = "Polish"
        Me.a_language(47).language = "Portuguese"
        Me.a_language(48).language = "Romanian"
        Me.a_language(49).language = "Russian"
        Me.a_language(50).language = "Serbian"
        Me.a_language(51).language = "Slovak"
        Me.a_language(52).language = "Slovenian"
        Me.a_language(53).language = "Spanish"
        Me.a_language(54).language = "Swahili"
        Me.a_language(55).language = "Swedish"
        Me.a_language(56).language = "Tamil"
        Me.a_language(57).language = "Telugu"
        Me.a_language(58).language = "Thai"
        Me.a_language(59).language = "Turkish"
        Me.a_language(60).language = "Ukrainian"
        Me.a_language(61).language = "Urdu"
        Me.a_language(62).language = "Vietnamese"
        Me.a_language(63).language = "Welsh"
        Me.a_language(64).language = "Yiddish"

    End Sub

    Function GetCode(ByVal language As String) As String

        Dim code_found As String = "en"
        For i As Integer = 0 To a_language.Length - 1
            If Trim(UCase(language)) = Trim(UCase(a_language(i).language)) Then
                code_found = a_language(i).code
                Return code_found
            End If
        Next

        Return code_found

    End Function

    Public Function Language2Combobox(ByVal MyCombobox As ComboBox) As Boolean

        For i As Integer = 0 To a_language.Length - 1
            MyCombobox.Items.Add(a_language(i).language)
        Next

        Return True
    End Function

    Public Function ConstructTranslateURL(ByVal from_text As String, ByVal from_code As String, ByVal to_code As String) As String

        Dim stringtext As String
        Dim translate_url As String
        stringtext = System.Uri.EscapeDataString(from_text)
        translate_url = "http://translate.google.com/#" & from_code & "/" & to_code & "/" & stringtext

        Return translate_url
    End Function

    Public Sub New()
        ReDim a_language(64)
        InitCode()
    End Sub

End Class
