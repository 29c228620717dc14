Namespace Cylaza.Mediware.CAS.Domain
    ''' <summary>
    ''' The lab parameter settings; the quotation list only creates one.
    ''' </summary>
    Public Class LABParameterSettingDTO
    End Class
End Namespace
