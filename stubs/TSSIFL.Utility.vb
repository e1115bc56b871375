' Stand-in for the maker's utility library TSSIFL.Utility, which can't be had here. It holds only
' the member the program calls.
Namespace TSSIFL.Utility

    Public Module General
        ''' <summary>True when value equals one of values.</summary>
        Public Function InStrings(ByVal value As String, ByVal ParamArray values() As String) As Boolean
            Return Array.IndexOf(values, value) >= 0
        End Function
    End Module

End Namespace
