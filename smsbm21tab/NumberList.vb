''' <summary>
''' Administrators' list: the device holds six numbers of at most 20 characters (SetUsers).
''' </summary>
Friend NotInheritable Class NumberList
    Dim mana As System.Resources.ResourceManager

    ''' <summary>
    ''' Raised after every add and delete made with the buttons, not after Add or Clear.
    ''' </summary>
    Public Event User_Added(ByVal sender As Object, ByVal e As System.EventArgs)

    ''' <summary>
    ''' Uses the keys RingList reads for the same words. Form1 sets it before the list is shown.
    ''' </summary>
    WriteOnly Property Localize() As System.Resources.ResourceManager
        Set(ByVal value As System.Resources.ResourceManager)
            mana = value
            Button1.Text = mana.GetString("String64")
            Button2.Text = mana.GetString("String65")
        End Set
    End Property

    Public Sub Clear()
        ListBox1.Items.Clear()
        RefreshList()
    End Sub

    Public Sub Add(ByVal number As String)
        ' GetUsers pads each number with NULs to 20 characters; the list shows it without them.
        ListBox1.Items.Add(number.Replace(Chr(0), ""))
        RefreshList()
    End Sub

    Public Function GetNumbers() As String()
        Return ListBox1.Items.Cast(Of String).ToArray
    End Function

    Private Sub RefreshList() Handles ListBox1.SelectedIndexChanged
        ' Add stays off at six numbers, and Delete until a row is selected.
        Button1.Enabled = ListBox1.Items.Count < 6
        Button2.Enabled = ListBox1.SelectedIndex >= 0
        Label1.Text = ListBox1.Items.Count & "/6"
    End Sub

    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        Using myDialog As New RinguserDialog
            myDialog.Text = mana.GetString("String69")
            myDialog.Label1.Text = mana.GetString("String70") & vbNewLine & vbNewLine & mana.GetString("String73")
            myDialog.Label2.Text = mana.GetString("String62")
            ' Administrators have no name, so the name row is hidden.
            myDialog.Label3.Visible = False
            myDialog.TextBox2.Visible = False
            myDialog.ButtonOK.Text = mana.GetString("String71")
            myDialog.ButtonCancel.Text = mana.GetString("String72")
            If myDialog.ShowDialog = System.Windows.Forms.DialogResult.OK Then
                If ListBox1.Items.Contains(myDialog.PhoneNumber) Then
                    MsgBox(mana.GetString("String67"), MsgBoxStyle.Critical, mana.GetString("String68"))
                Else
                    Add(myDialog.PhoneNumber)
                    RaiseEvent User_Added(sender, e)
                End If
            End If
        End Using
    End Sub

    Private Sub Button2_Click(sender As System.Object, e As System.EventArgs) Handles Button2.Click
        ListBox1.Items.Remove(ListBox1.SelectedItem)
        RefreshList()
        RaiseEvent User_Added(sender, e)
    End Sub
End Class
