''' <summary>A floor window: the plan of one floor, drawn in twips on HeimenPic.</summary>
Friend Class Heimen
    Inherits System.Windows.Forms.Form

    Public HeimenPic As New PictureBox
    Public HeimenDraw As New PictureBoxHelper(HeimenPic)
    Public LN(MaxElm) As Label
    Public LNTK(MaxElm) As Label

End Class
