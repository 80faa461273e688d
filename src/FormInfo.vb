''' <summary>
''' The version dialog opened from バージョン情報(A). ButtonOK closes it through its DialogResult.
''' </summary>
Public Class FormInfo

    Private Sub FormInfo_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        With My.Application.Info
            LabelTitle.Text = .Title
            LabelVersion.Text = "Ver " + .Version.Major.ToString + "." + .Version.Minor.ToString
        End With
    End Sub

End Class
