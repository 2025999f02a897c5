Imports TalvaLio

''' <summary>
''' Hosts one IOSrotor in text mode and shows the item that its selector reports.
''' </summary>
Public Class ExampleForm
    Inherits Form

    Private WithEvents rotor As New IOSrotor With {.Location = New Point(12, 12)}
    Private lblSelected As New Label With {.Location = New Point(12, 120), .AutoSize = True, .Text = "Click the middle row."}

    Sub New()
        Me.Text = "IOSrotor example"
        Me.ClientSize = New Size(220, 150)
        Me.Controls.Add(rotor)
        Me.Controls.Add(lblSelected)
        rotor.ItemType = IOSrotor.enuItemType.Text
        rotor.ItemTextAlign = IOSrotor.enuAlignment.Center
        Dim days() As String = {"Monday", "Tuesday", "Wednesday", "Thursday", "Friday"}
        ' CopyTo fills the rotor's existing ItemText array from slot 0, so that array must already
        ' hold at least five entries.
        days.CopyTo(rotor.ItemText, 0)
        ' IniRegister is set last, after the items are in place, so the list is built from them.
        rotor.IniRegister = True
    End Sub

    Private Sub rotor_SelectorClicked(ByVal Result As Object) Handles rotor.SelectorClicked
        ' In text mode Result is the middle row's string, joined here with &.
        lblSelected.Text = "Selected: " & Result
    End Sub

    Shared Sub Main()
        Application.Run(New ExampleForm)
    End Sub

End Class
