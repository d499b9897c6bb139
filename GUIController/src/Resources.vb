
''' <summary>
''' Language in which <see cref="Texts"/> gives every text shown by the screens.
''' </summary>
Public Class Resources

    ''' <summary>
    ''' Languages offered in OPTIONS › LANGUAGE. Each value is the Tag of its menu item, and each
    ''' name, with "-" for "_", is the culture whose Texts resources it reads.
    ''' </summary>
    Public Enum CultureCodeName As Byte
        en_US = 0
        fr_FR = 1
        zh_CN = 2
    End Enum

    Private Shared enmLanguage As CultureCodeName = CultureCodeName.en_US

    ''' <summary>
    ''' Get or set the current language. Every text read from <see cref="Texts"/> after a set is
    ''' in that language.
    ''' </summary>
    Public Shared Property Language As CultureCodeName
        Get
            Return enmLanguage
        End Get
        Set(value As CultureCodeName)
            Texts.Culture = Globalization.CultureInfo.GetCultureInfo(value.ToString().Replace("_"c, "-"c))
            enmLanguage = value
        End Set
    End Property

End Class
