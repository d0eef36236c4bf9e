Partial Class Settings
    Inherits System.Windows.Forms.Form

    Private WithEvents ShapeContainer2 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
End Class
