''' <summary>
''' The Label that the page designers place for the back arrow, the menu glyph and the field
''' captions.
''' </summary>
Public Class LabelEx : Inherits System.Windows.Forms.Label
End Class
