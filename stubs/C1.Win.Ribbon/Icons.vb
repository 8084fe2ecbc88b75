' Stands in for the ComponentOne ribbon (C1.Win.Ribbon / C1.Framework): icons, which show nothing here.
Namespace C1.Framework

Public MustInherit Class C1Icon
End Class

Public Class C1BitmapIcon
    Inherits C1Icon
    Public Sub New(name As String, size As Size, color As Color, presetListName As String, index As Integer)
    End Sub
    Public Sub New(name As String, size As Size, color As Color, image As Image)
    End Sub
End Class

Public Class C1FontIcon
    Inherits C1Icon
    Public Sub New(name As String, size As Size, color As Color, text As String, font As Font)
    End Sub
End Class

End Namespace
