''' <summary>
''' The label of the project's flat theme, as Companyadd's designer lays it out.
''' </summary>
Public Class FlatLabel
    Inherits Label
End Class
