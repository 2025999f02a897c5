''' <summary>
''' One item of a DoubleChainedList: its value, a String in text mode or an Image in picture mode,
''' and its neighbours on either side.
''' </summary>
Public Class Listelement

    Public value As Object
    Friend nextElem As Listelement
    Friend prevElem As Listelement

    Sub New(ByVal value As Object)
        Me.value = value
    End Sub

End Class
