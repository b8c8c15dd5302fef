''' <summary>
''' About box; clicking its web-address label opens the website form modally.
''' </summary>
Public Class frmAbout

    Private Sub frmAbout_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    Private Sub lblWebAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblWebAdd.Click
        Dim frm As New frmWebSite
        frm.ShowDialog()
        ' ShowDialog forms need explicit disposal.
        frm.Dispose()
    End Sub

End Class
