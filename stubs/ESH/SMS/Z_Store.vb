' Stand-in store for ESH.SMS and ESH.Email: with no modem, panel or mail server here, what is sent, received and set is kept in an XML file in the program's folder.
Namespace ESH.SMS
    Friend Class Z_Store
        ' One store each for the process, so every form and component sees the same messages.
        Friend Shared ReadOnly SMS As New Z_Store("SMS", "Mobile", "Matn", "Code_CRM", "Kind", "Status")
        Friend Shared ReadOnly Email As New Z_Store("Email", "Address", "Subject", "Body", "Attach", "Status")
        Private ReadOnly File_Name As String
        Private ReadOnly DS As New DataSet

        ' cColumns are the message columns after ID, Date and Time ("Send" and "Recive" share them).
        Friend Sub New(ByVal cName As String, ByVal ParamArray cColumns() As String)
            File_Name = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, cName & ".xml")
            DS.DataSetName = cName
            For Each T As String In {"Send", "Recive"}
                With DS.Tables.Add(T)
                    .Columns.Add("ID", GetType(Integer))
                    .Columns.Add("Date", GetType(String))
                    .Columns.Add("Time", GetType(String))
                    For Each C As String In cColumns
                        .Columns.Add(C, GetType(String))
                    Next
                End With
            Next
            DS.Tables.Add("Setting").Columns.Add("Name", GetType(String))
            DS.Tables("Setting").Columns.Add("Value", GetType(String))
            If IO.File.Exists(File_Name) Then DS.ReadXml(File_Name, XmlReadMode.IgnoreSchema)
        End Sub

        ' Keeps one message and returns its row; the values follow cColumns.
        Friend Function Add(ByVal IS_Recive As Boolean, ByVal ParamArray Values() As Object) As DataRow
            Dim T As DataTable = Table(IS_Recive)
            Dim R As DataRow = T.NewRow
            Dim P As New Globalization.PersianCalendar, D As DateTime = Now
            R("ID") = If(T.Rows.Count = 0, 1, CInt(T.Compute("Max(ID)", "")) + 1)
            R("Date") = P.GetYear(D) & "/" & Format(P.GetMonth(D), "00") & "/" & Format(P.GetDayOfMonth(D), "00")
            R("Time") = Format(D, "HH:mm:ss")
            For i As Integer = 0 To Values.Length - 1
                R(i + 3) = If(Values(i) Is Nothing, "", Values(i).ToString)
            Next
            T.Rows.Add(R)
            Save()
            Return R
        End Function

        Friend Function Table(ByVal IS_Recive As Boolean) As DataTable
            Return DS.Tables(If(IS_Recive, "Recive", "Send"))
        End Function

        Friend Sub Delete(ByVal IS_Recive As Boolean, ByVal ID As Integer)
            For Each R As DataRow In Table(IS_Recive).Select("ID = " & ID)
                R.Delete()
            Next
            Save()
        End Sub

        Friend Property Setting(ByVal cName As String) As String
            Get
                Dim R() As DataRow = DS.Tables("Setting").Select("Name = '" & cName.Replace("'", "''") & "'")
                Return If(R.Length = 0, "", R(0)("Value").ToString)
            End Get
            Set(ByVal value As String)
                Dim R() As DataRow = DS.Tables("Setting").Select("Name = '" & cName.Replace("'", "''") & "'")
                If R.Length = 0 Then DS.Tables("Setting").Rows.Add(cName, value) Else R(0)("Value") = value
                Save()
            End Set
        End Property

        Private Sub Save()
            DS.AcceptChanges()
            DS.WriteXml(File_Name)
        End Sub
    End Class

    ' A form of the SMS and e-mail libraries: a grid over one store table, text boxes for settings, buttons below.
    Public Class Z_Store_Form
        Inherits System.Windows.Forms.Form
        Friend ReadOnly Grid As New DataGridView With {.Dock = DockStyle.Fill, .ReadOnly = True, .AllowUserToAddRows = False, .AllowUserToDeleteRows = False, .SelectionMode = DataGridViewSelectionMode.FullRowSelect}
        Friend ReadOnly Fields As New TableLayoutPanel With {.Dock = DockStyle.Top, .AutoSize = True, .ColumnCount = 2}
        Friend ReadOnly Buttons As New FlowLayoutPanel With {.Dock = DockStyle.Bottom, .AutoSize = True}
        Friend ReadOnly Note As New Label With {.Dock = DockStyle.Top, .AutoSize = True, .Padding = New Padding(6)}
        Private ReadOnly Saves As New List(Of Action)

        Friend Sub New(ByVal cName As String, ByVal cText As String, ByVal Has_Grid As Boolean)
            Name = cName
            Text = cText
            RightToLeft = RightToLeft.Yes
            RightToLeftLayout = True
            StartPosition = FormStartPosition.CenterParent
            Size = New Size(If(Has_Grid, 640, 420), If(Has_Grid, 420, 260))
            If Has_Grid Then Controls.Add(Grid)
            Controls.Add(Fields)
            Controls.Add(Note)
            Controls.Add(Buttons)
            Button("بستن", Sub() Close())
        End Sub

        Friend Function Button(ByVal cText As String, ByVal Click As Action) As Button
            Dim B As New Button With {.Text = cText, .AutoSize = True}
            AddHandler B.Click, Sub() Click()
            Buttons.Controls.Add(B)
            Return B
        End Function

        ' A labelled text box.
        Friend Function Field(ByVal cCaption As String, ByVal cValue As String) As TextBox
            Dim T As New TextBox With {.Text = cValue, .Width = 240}
            Fields.Controls.Add(New Label With {.Text = cCaption, .AutoSize = True, .Anchor = AnchorStyles.Right})
            Fields.Controls.Add(T)
            Return T
        End Function

        ' A labelled text box over the setting cName of the store, written back by the save button.
        Friend Function Setting_Field(ByVal Store As Z_Store, ByVal cCaption As String, ByVal cName As String) As TextBox
            Dim T As TextBox = Field(cCaption, Store.Setting(cName))
            Saves.Add(Sub() Store.Setting(cName) = T.Text)
            Return T
        End Function

        ' The save button: writes each setting field back to its store and closes the form.
        Friend Sub Save_Button()
            Button("ذخیره", Sub()
                                Saves.ForEach(Sub(Save) Save())
                                Close()
                            End Sub)
        End Sub

        ' Fills the grid with the rows of a store table that pass the filter, newest first.
        Friend Sub Show_List(ByVal T As DataTable, Optional ByVal Filter As String = "")
            Grid.DataSource = New DataView(T, Filter, "ID Desc", DataViewRowState.CurrentRows).ToTable
        End Sub
    End Class
End Namespace
