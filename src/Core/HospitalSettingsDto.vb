Option Explicit On

Namespace Cylaza.Mediware.CAS.Core

    ' The hospital's settings; the page only creates one.
    Public Class HospitalSettingsDto
    End Class

End Namespace
