''' <summary>
''' A phonebook editor that holds rows of number and name in ListView1, with buttons to add, remove
''' and edit rows through a RinguserDialog. Localize should be set before the buttons are used,
''' because it supplies the dialog captions and the duplicate-number message. Each change goes
''' through Add or a removal followed by RefreshList, which renumbers the rows and updates the count
''' label, and then raises RingUser_Added. Phonebook and Users read the rows back in list order,
''' with number and name taken from sub-items 1 and 2.
''' </summary>
Friend NotInheritable Class RingList
    Dim Error1Str As String
    Dim Error2Str As String
    Dim Dialog1Str As String
    Dim Dialog2Str As String
    Dim Dialog3Str As String
    Dim Dialog4Str As String
    Dim Dialog5Str As String
    Dim Dialog6Str As String

    ''' <summary>
    ''' Write-only: assigning a manager fills the headers, the button captions and the stored dialog
    ''' and error strings in one pass.
    ''' </summary>
    WriteOnly Property Localize() As System.Resources.ResourceManager
        Set(ByVal value As System.Resources.ResourceManager)
            setlanguages(value)
        End Set
    End Property

    Private Sub setlanguages(ByVal mana As System.Resources.ResourceManager)
        ColumnHeader2.Text = mana.GetString("String62")
        ColumnHeader3.Text = mana.GetString("String63")
        Button1.Text = mana.GetString("String64")
        Button2.Text = mana.GetString("String65")
        Button3.Text = mana.GetString("String66")
        Error1Str = mana.GetString("String67")
        Error2Str = mana.GetString("String68")
        Dialog1Str = mana.GetString("String69")
        ' The dialog's first label joins two resources with a blank line between them.
        Dialog2Str = mana.GetString("String70") & vbNewLine & vbNewLine & mana.GetString("String73")
        ' The dialog's field labels reuse the two column-header strings.
        Dialog3Str = mana.GetString("String62")
        Dialog4Str = mana.GetString("String63")
        Dialog5Str = mana.GetString("String71")
        Dialog6Str = mana.GetString("String72")
    End Sub


    Sub New()
        InitializeComponent()
        ' Only Remove is disabled here; after this, selection changes toggle both Remove and Edit.
        Button2.Enabled = False
    End Sub

    Public Structure PhonebookEntries
        Public Property PhoneNumber As String
        Public Property Name As String
    End Structure

    Public Event RingUser_Added(ByVal sender As Object, ByVal e As System.EventArgs)

    ''' <summary>
    ''' Shared buffer that each Phonebook call clears and refills.
    ''' </summary>
    Dim pe As New List(Of PhonebookEntries)

    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click

        Using myDialog As New RinguserDialog
            myDialog.Text = Dialog1Str
            myDialog.Label1.Text = Dialog2Str
            myDialog.Label2.Text = Dialog3Str
            myDialog.Label3.Text = Dialog4Str
            myDialog.ButtonOK.Text = Dialog5Str
            myDialog.ButtonCancel.Text = Dialog6Str
            If myDialog.ShowDialog = System.Windows.Forms.DialogResult.OK Then
                ' Stored numbers are compared with their NUL padding removed, so a stored "123"
                ' padded with NULs still blocks a new "123".
                If IsPresent(myDialog.PhoneNumber) = True Then
                    MsgBox(Error1Str, MsgBoxStyle.Critical, Error2Str)
                Else
                    Add(myDialog.PhoneNumber, myDialog.PhoneName)
                    ' The event is raised with the button's sender and arguments, and it is also
                    ' raised after removals and edits.
                    RaiseEvent RingUser_Added(sender, e)
                End If
            End If
        End Using
    End Sub


    Private Sub Button2_Click(sender As System.Object, e As System.EventArgs) Handles Button2.Click
        If ListView1.SelectedItems.Count > 0 Then
            ' Only the first selected row is removed.
            ListView1.Items.Remove(ListView1.SelectedItems.Item(0))
            RaiseEvent RingUser_Added(sender, e)
        End If
        RefreshList()
    End Sub


    Private Sub ListView1_ControlAdded(ByVal sender As Object, ByVal e As System.Windows.Forms.ControlEventArgs)
        If ListView1.Items.Count < 299 Then
            Button1.Enabled = True
        Else
            Button1.Enabled = False
        End If
    End Sub

    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' Add stays enabled only below 300 rows, the limit shown in the count label; the check
        ' runs on each tick.
        If ListView1.Items.Count < 300 Then
            Button1.Enabled = True
        Else
            Button1.Enabled = False
        End If
    End Sub


    Public Sub Add(ByVal number As String, ByVal name As String)
        Dim lvi As ListViewItem = New ListViewItem
        ' Sub-item 0 is the row's own text, which holds the row number, so the phone number goes
        ' to index 1 and the name to index 2, as Phonebook and IsPresent expect.
        lvi.ImageIndex = 0
        Dim listnumber As ListViewItem.ListViewSubItem = New ListViewItem.ListViewSubItem
        listnumber.Text = number
        Dim listname As ListViewItem.ListViewSubItem = New ListViewItem.ListViewSubItem
        listname.Text = name
        lvi.SubItems.Add(listnumber)
        lvi.SubItems.Add(listname)
        Me.ListView1.Items.Add(lvi)
        RefreshList()
    End Sub

    Private Sub RefreshList()
        'Remember: ListView1.Columns(2).Width = -2    adjust width is -2. Do not change!
        For i = 0 To ListView1.Items.Count - 1
            ' Rows are renumbered from 1 on every refresh, so after the second of three rows is
            ' removed, the rows read 1 and 2.
            ListView1.Items(i).Text = i + 1
        Next
        For a = 0 To ListView1.Columns.Count - 1
            ListView1.Columns(a).Width = -2
        Next
        ' For example, 12 rows show "12/300".
        Label1.Text = ListView1.Items.Count & "/300"
    End Sub

    Public Function Phonebook() As PhonebookEntries()

        ' Cleared first so that rows from an earlier call don't pile up; ToArray hands back a
        ' separate array.
        pe.Clear()
        For i = 0 To ListView1.Items.Count - 1
            Dim bk As PhonebookEntries = Nothing
            ' The number is returned as stored, with any NUL padding, unlike the comparison in
            ' IsPresent.
            bk.PhoneNumber = ListView1.Items.Item(i).SubItems(1).Text
            bk.Name = ListView1.Items.Item(i).SubItems(2).Text
            pe.Add(bk)
        Next
        Return pe.ToArray

    End Function

    ''' <summary>
    ''' The rows as the library's ring users, in list order.
    ''' </summary>
    ReadOnly Property Users As Tallerix6lib.Tallerix.Users()
        Get
            ' Goes through Phonebook, so reading this also rebuilds the shared buffer.
            Return Phonebook.Select(Function(p) New Tallerix6lib.Tallerix.Users(p.PhoneNumber, p.Name)).ToArray
        End Get
    End Property

    Public Sub ClearAllEntries()
        pe.Clear()
        ListView1.Items.Clear()
        RefreshList()
    End Sub

    Private Sub Button3_Click(sender As System.Object, e As System.EventArgs) Handles Button3.Click
        Using myDialog As New RinguserDialog
            If ListView1.SelectedItems.Count > 0 Then
                myDialog.Text = Dialog1Str
                myDialog.Label1.Text = Dialog2Str
                myDialog.Label2.Text = Dialog3Str
                myDialog.Label3.Text = Dialog4Str
                myDialog.ButtonOK.Text = Dialog5Str
                myDialog.ButtonCancel.Text = Dialog6Str
                ' NUL padding is stripped before the number is shown for editing.
                myDialog.PhoneNumber = ListView1.SelectedItems(0).SubItems(1).Text.Replace(Chr(0), "")
                myDialog.PhoneName = ListView1.SelectedItems(0).SubItems(2).Text
                If myDialog.ShowDialog = Windows.Forms.DialogResult.OK Then
                    ' A number changed to one another row holds is refused, as on Add.
                    If myDialog.PhoneNumber <> ListView1.SelectedItems(0).SubItems(1).Text.Replace(Chr(0), "") AndAlso IsPresent(myDialog.PhoneNumber) Then
                        MsgBox(Error1Str, MsgBoxStyle.Critical, Error2Str)
                    Else
                        ' An edit is a remove plus Add, so the edited row moves to the end of the
                        ' list and is renumbered.
                        ListView1.Items.Remove(ListView1.SelectedItems(0))
                        Add(myDialog.PhoneNumber, myDialog.PhoneName)
                        RaiseEvent RingUser_Added(sender, e)
                    End If
                End If
            End If
        End Using
    End Sub

    Private Sub ListView1_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles ListView1.SelectedIndexChanged
        If ListView1.SelectedItems.Count > 0 Then
            Button2.Enabled = True
            Button3.Enabled = True
        Else
            Button2.Enabled = False
            Button3.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Linear scan over all rows; the argument itself is compared as given, without stripping.
    ''' </summary>
    Public Function IsPresent(ByVal user As String) As Boolean
        For Each item As ListViewItem In ListView1.Items
            ' Numbers read from the device keep their NUL padding, which is left out here.
            If item.SubItems(1).Text.Replace(Chr(0), "") = user Then
                Return True
            End If
        Next
        Return False
    End Function
End Class
