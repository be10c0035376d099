Namespace Cylaza.Mediware.CAS.Core
    ''' <summary>The lab settings of a hospital's lab: "Y" or "N".</summary>
    Public Class LABParameterSettingDTO
        Public Property WorkListRequired As Char
        Public Property SCRequired As Char
    End Class
End Namespace
