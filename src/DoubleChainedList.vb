''' <summary>
''' A ring of items chained both ways, in the order they were given. The three getters give three
''' neighbouring items: the top row, the selector in the middle and the bottom row.
''' </summary>
Public Class DoubleChainedList

    Private firstElem As Listelement
    ' The selector starts on the first item, so the top row shows the last one until the first
    ' scrollDown brings the first three items into the rows.
    Private selectedElem As Listelement

    Sub New(ByVal first As Object, ByVal second As Object, ByVal third As Object)
        firstElem = New Listelement(first)
        firstElem.nextElem = firstElem
        firstElem.prevElem = firstElem
        selectedElem = firstElem
        Me.add(second)
        Me.add(third)
    End Sub

    ''' <summary>
    ''' Puts the item after the last one, which closes the ring again to the first.
    ''' </summary>
    Public Sub add(ByVal value As Object)
        Dim newElem As New Listelement(value)
        newElem.prevElem = firstElem.prevElem
        newElem.nextElem = firstElem
        firstElem.prevElem.nextElem = newElem
        firstElem.prevElem = newElem
    End Sub

    Public Sub scrollDown()
        selectedElem = selectedElem.nextElem
    End Sub

    Public Sub scrollUp()
        selectedElem = selectedElem.prevElem
    End Sub

    Public Function getFirstElem() As Listelement
        Return selectedElem.prevElem
    End Function

    Public Function getSecondElem() As Listelement
        Return selectedElem
    End Function

    Public Function getThirdElem() As Listelement
        Return selectedElem.nextElem
    End Function

End Class
