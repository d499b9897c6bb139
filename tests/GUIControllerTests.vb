Imports System.Globalization
Imports System.Text.RegularExpressions
Imports GUIController

Public Class GUIControllerTests

    ''' <summary>
    ''' OPTIONS › LANGUAGE sets the language from the Tag of the chosen item ("1" French, "2"
    ''' Chinese, "0" English); the texts the screens read then come in that language.
    ''' </summary>
    <Fact>
    Public Sub LanguageSwitchChangesTheTextsRead()
        Try
            Resources.Language = CType(CByte("1"), Resources.CultureCodeName)
            Assert.Equal("Français", Texts.SCT_PROG_RLBFRENCH)
            Assert.Equal("Température : 21°C", String.Format(Texts.SCT_PROG_FMT_AMBIENT_TEMP, "21", "°C"))
            Resources.Language = CType(CByte("2"), Resources.CultureCodeName)
            Assert.Equal("中文", Texts.SCT_PROG_RLBCHINESE)
            Resources.Language = CType(CByte("0"), Resources.CultureCodeName)
            Assert.Equal("French", Texts.SCT_PROG_RLBFRENCH)
        Finally
            Resources.Language = Resources.CultureCodeName.en_US
        End Try
    End Sub

    ''' <summary>
    ''' A translation keeps exactly the placeholders of the English text, so String.Format gets
    ''' the same arguments in every language.
    ''' </summary>
    <Fact>
    Public Sub EveryTranslationHasTheEnglishTextsAndPlaceholders()
        Dim placeholders = Function(s As String) String.Join(",", Regex.Matches(s, "\{\d+\}").Cast(Of Match)().Select(Function(m) m.Value).Distinct().OrderBy(Function(v) v))
        Dim english = Texts.ResourceManager.GetResourceSet(CultureInfo.InvariantCulture, True, False)
        For Each name In {"fr-FR", "zh-CN"}
            Dim translated = Texts.ResourceManager.GetResourceSet(CultureInfo.GetCultureInfo(name), True, False)
            Assert.NotNull(translated)
            For Each entry As DictionaryEntry In english
                Dim text = translated.GetString(CStr(entry.Key))
                Assert.False(text Is Nothing, $"{name} lacks {entry.Key}")
                Assert.Equal(placeholders(CStr(entry.Value)), placeholders(text))
            Next
        Next
    End Sub

End Class
