Partial Public Class swffMain
    Inherits System.Windows.Forms.Form



End Class
