Public Class Pinpict

    Private Sub lv_kaarten_Click(sender As Object, e As EventArgs) Handles lv_kaarten.Click
        ' The item's key is the picture's lower-case file name, which Pindata stores as the card's icon.
        Pindata.defpict.Tag = lv_kaarten.SelectedItems(0).ImageKey
        Pindata.defpict.Image = ImList.Images(lv_kaarten.SelectedItems(0).ImageKey)
        Me.Close()
    End Sub
End Class
