Partial Class AlertForm
    Inherits System.Windows.Forms.Form

    Private imgArrow, imgConnection, imgAdmin As GraphicalButton
    Private lblTitle As Label
    Private btnCancel, btnBack, btnNext As GraphicalButton
    Private ImageList1 As System.Windows.Forms.ImageList
    Private pctFlag, pctUS, pctEgypt As PictureBox
    Private imgOK As GraphicalButton
    Private imgCustomText As PictureBox
    Private components As System.ComponentModel.IContainer

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
End Class
