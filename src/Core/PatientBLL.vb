Namespace Cylaza.Mediware.CAS.Core

    Public Class PatientBLL

        ''' <summary>Digits alone become a stored patient number (PT_NO) through the PatientNumberFormat setting; other text comes back upper-cased.</summary>
        Public Function PatientNumberConvert(ByVal text As String) As String
            If text.Length > 0 AndAlso text.All(Function(c) c >= "0"c AndAlso c <= "9"c) Then
                Return String.Format(ConfigurationManager.AppSettings("PatientNumberFormat"), CLng(text))
            End If
            Return text.ToUpper()
        End Function

    End Class

End Namespace
