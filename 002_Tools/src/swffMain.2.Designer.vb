Partial Class swffMain
    Inherits System.Windows.Forms.Form

    Friend WithEvents swfpbLogoRalreTiaPlace As System.Windows.Forms.PictureBox
End Class
