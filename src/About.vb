''' <summary>
''' On load, hands itself to SelfService.DisplayLicense; errors are skipped unless startPath ends in
''' Debug.
''' </summary>
Public Class About
    Private Sub Me_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        If Not startPath Like "*Debug" Then On Error Resume Next
        Call SelfService.DisplayLicense(Me)
    End Sub
End Class
