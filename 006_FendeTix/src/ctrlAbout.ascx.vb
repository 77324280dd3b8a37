''' <summary>
''' The About page (Home.aspx?CurrentPage=3): static text in its markup.
''' </summary>
Public Class ctrlAbout
    Inherits System.Web.UI.UserControl
End Class
