' Lets the user enter or edit one detail line of a document stored in the table named by
' TableName: a store (Z_S_Anbar), an item (Z_S_Kala), a unit, a quantity, a multiplier and prices.
' On load, the document type from N_F sets the item picker's filter string, and when TableCode is
' positive L_data reads the existing row. Picking an item runs Z_S_Kala_Z_Change, which fills
' zVahed and cmbVahed with the item's units, loads stock and threshold, and for some types a
' starting price. Unit, quantity and price edits then flow through txtNUM_TextChanged and
' Price_Vahed_Z_Change to refresh the totals. CmdSave_Click validates the input and hands off to
' S_Data, which runs type-specific checks, inserts or updates the row, clears the form and calls
' Meform.Sma.
Imports System.ComponentModel
Imports Janus.Windows.GridEX
Imports System.Data.SqlClient
Imports ESH.Data
Imports System.Math
Imports Sarresid.Mdls_Anbar

Public Class Frm_A_F_Sabt

    ''' <summary>
    ''' ID_FF of the row being edited. When it is 0, saving inserts a new row, and Empty sets it
    ''' back to 0 after each successful save.
    ''' </summary>
    Public TableCode As Long
    ''' <summary>
    ''' This name is concatenated directly into the SELECT, INSERT and UPDATE text, so it must be a
    ''' valid table name.
    ''' </summary>
    Public TableName As String
    Public cCode_F As Long
    ''' <summary>
    ''' Placed inside single quotes in SQL text and also joined into the item picker's filter
    ''' string.
    ''' </summary>
    Public cDate_F As String
    Public Code_F_B As Long
    ''' <summary>
    ''' Late-bound caller form whose Sma method S_Data calls after a successful write.
    ''' </summary>
    Public Meform As Object
    ''' <summary>
    ''' Document type, copied into Noe_Faktor on load, which decides most branches below.
    ''' </summary>
    Public N_F As Object

    Private EditMode As Boolean = False

    Private x_Vahed As String
    Private x_Zarib As Decimal
    ''' <summary>
    ''' For return types this holds the row's Num_F (loaded under the Tolerans alias), and S_Data
    ''' uses it as the upper limit on the entered quantity; 0 means no limit.
    ''' </summary>
    Private x_NUM As Decimal
    ''' <summary>
    ''' One entry per unit row from Z_S_Kala_Z_Change, with the same index as cmbVahed. Entry 0 is
    ''' the base unit.
    ''' </summary>
    Private zVahed() As Mdls_Anbar.zn_Vahed
    Private Noe_Faktor As Zen_Noe_Faktor
    ''' <summary>
    ''' Last store id seen, so a store change reloads the item's units only when the id actually
    ''' differs.
    ''' </summary>
    Dim Code_AN As Long
    Private Custumer_ID As Long
    ''' <summary>
    ''' Had_Sefaresh and Mojody_ALL are loaded per item and compared to decide when lblAlarm is
    ''' shown.
    ''' </summary>
    Private Had_Sefaresh As Long
    Private Mojody_ALL As Decimal
    ''' <summary>
    ''' Price kind passed to dbo.Get_A_Price when the unit list is built.
    ''' </summary>
    Private SF_Noe_Price As Integer
    ''' <summary>
    ''' Nominal multiplier and allowed deviation of the selected variable unit. CmdSave_Click
    ''' accepts multipliers from xZarib - xTolerans to xZarib + xTolerans, so 12 with 2 allows 10 to
    ''' 14.
    ''' </summary>
    Private xZarib As Double
    Private xTolerans As Double
    Private Name_VH2 As String
    ''' <summary>
    ''' Prices shown in the ListBox1 popup, indexed by list position. L_DD fills indexes 0 to 7.
    ''' </summary>
    Private lisT_Price(9) As Long
    Private Sub FrmClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        MdlsPoblic.Mdl_FrmClosing(Me, Nothing)
    End Sub
    ''' <summary>
    ''' When IS_Rialy is False, the price group GR_Rial is hidden and the form is shrunk to height
    ''' 370.
    ''' </summary>
    Public Sub New(ByVal Custumer_ID As Long, Optional ByVal IS_Rialy As Boolean = True, Optional ByVal SF_Noe_Price As Integer = 1)
        Me.Custumer_ID = Custumer_ID
        Me.SF_Noe_Price = SF_Noe_Price
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        If IS_Rialy = False Then
            GR_Rial.Visible = False
            Me.Height = 370
        End If
        ' Add any initialization after the InitializeComponent() call.
    End Sub

    Private Sub Frm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        lbl_Fild_1.Text = Mdls_Anbar.A_Fild_1
        lbl_Fild_2.Text = Mdls_Anbar.A_Fild_2
        ' Reset here so that return types read their row by TableCode, and so that saving writes a
        ' null ID_FF_B unless A_Code_FF is set elsewhere.
        Mdls_Anbar.A_Code_FF = 0
        Noe_Faktor = N_F
        Z_S_Kala.Z_NoeCode = Noe_Faktor
        Select Case Noe_Faktor
            Case Zen_Noe_Faktor.F_Kharid
                ' The filter is four values joined by vbCrLf: store id, date, document code and
                ' Code_F_B. For F_Kharid the store and codes are 0 and MeDate replaces cDate_F.
                Z_S_Kala.Z_SQL_Anbar = 0 & vbCrLf & MeDate & vbCrLf & 0 & vbCrLf & 0
            Case Else
                Z_S_Kala.Z_SQL_Anbar = Z_S_Anbar.z_ID & vbCrLf & cDate_F & vbCrLf & cCode_F & vbCrLf & Code_F_B
        End Select
        lblHorof.Text = Nothing
        lblMoadel.Text = Nothing
        lblVahed.Text = Nothing
        ' For return types the unit and prices come from the stored row, so they are locked.
        If Noe_Faktor = Zen_Noe_Faktor.F_F_Barghasht Or Noe_Faktor = Zen_Noe_Faktor.F_K_Barghasht Then
            Price_Vahed.Enabled = False
            Price_Takhfif.Enabled = False
            Price_Jame.Enabled = False
            cmbVahed.Enabled = False
        End If
        ' Called only after the filter is set, so the item loaded by L_data is looked up with the
        ' right store and date.
        If TableCode > 0 Then L_data()
    End Sub

    Private Sub Z_S_Anbar_Z_Change(ByVal sender As Object) Handles Z_S_Anbar.Z_Change
        Select Case Noe_Faktor
            Case Zen_Noe_Faktor.F_Kharid
                Z_S_Kala.Z_SQL_Anbar = 0 & vbCrLf & MeDate & vbCrLf & 0 & vbCrLf & 0
            Case Else
                Z_S_Kala.Z_SQL_Anbar = Z_S_Anbar.z_ID & vbCrLf & cDate_F & vbCrLf & cCode_F & vbCrLf & Code_F_B
        End Select
        ' Stock depends on the store, so the item is reloaded when the store changes. The
        ' comparison must run before Code_AN is overwritten.
        If Code_AN <> Z_S_Anbar.z_ID Then Z_S_Kala_Z_Change(Z_S_Kala)
        Code_AN = Z_S_Anbar.z_ID
    End Sub
    ''' <summary>
    ''' Shared key handler. Quantity and multiplier boxes accept only numeric keys. Enter moves
    ''' focus through store, item, description, unit, quantity, multiplier, unit price, discount,
    ''' total and Save, skipping disabled controls. A zero quantity keeps focus on the quantity box.
    ''' </summary>
    Private Sub TextBox_KeyPres(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Z_S_Kala.Z_KeyLost, txtSharh.KeyPress, txtZarib.KeyPress, txtNUM.KeyPress, cmbVahed.KeyPress, Price_Vahed.Z_KeyLost, Price_Takhfif.Z_KeyLost, Z_S_Anbar.Z_KeyLost, Price_Jame.Z_KeyPress
        Select Case sender.Name
            Case txtNUM.Name, txtZarib.Name
                MouseKeybord.MDL_Num_Adad(e, ".")
        End Select
        If e.KeyChar = Chr(13) Then
            Select Case sender.Name
                Case Z_S_Anbar.Name
                    Z_S_Kala.Focus()
                Case Z_S_Kala.Name
                    txtSharh.Focus()
                Case txtSharh.Name
                    If cmbVahed.Enabled = True Then cmbVahed.Focus() Else txtNUM.Focus()
                Case cmbVahed.Name
                    txtNUM.Focus()
                Case txtNUM.Name
                    If Val(txtNUM.Text) = 0 Then Exit Sub
                    If txtZarib.Enabled = True Then
                        txtZarib.Focus()
                    Else
                        If Price_Vahed.Enabled Then
                            Price_Vahed.Focus()
                        Else
                            CmdSave.Focus()
                        End If
                    End If
                Case txtZarib.Name
                    Price_Vahed.Focus()
                Case Price_Vahed.Name
                    Price_Takhfif.Focus()
                Case Price_Takhfif.Name
                    ' When the unit price is still zero, focus goes to the total so that
                    ' Price_Jame_Z_KeyPress can derive the unit price from it.
                    If (Price_Vahed.z_Price > 0) Then
                        CmdSave.Focus()
                    Else
                        Price_Jame.Focus()
                    End If
                Case Price_Jame.Name
                    CmdSave.Focus()
            End Select
        End If
    End Sub

    Private Sub Price_Vahed_Z_Change(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles Price_Vahed.Z_Change, Price_Takhfif.Z_Change
        If Sender.name = Price_Vahed.Name Then lblHorof.Text = Price_Vahed.z_Horof(ESH.Public.Adad_To_Harf.Exchange.Rial)
        ' Totals are recomputed only while Price_Jame has a white background. For example, a unit
        ' price of 1000, a discount of 100 and a multiplier of 12 give 10800 per unit, and a
        ' quantity of 3 gives a total of 32400.
        If Price_Jame.BackColor = Color.White Then
            Price_Jame2.z_Price = Math.Round(((Price_Vahed.z_Price - Price_Takhfif.z_Price) * Val(txtZarib.Z_Val_Ashar)))
            Price_Jame.z_Price = Price_Jame2.z_Price * txtNUM.Z_Val_Ashar
        End If

    End Sub

    Private Sub txtZarib_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtZarib.TextChanged
        txtNUM_TextChanged(sender, e)
    End Sub

    Private Sub cmbVahed_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbVahed.SelectedIndexChanged
        lblVahed.Text = cmbVahed.Items(cmbVahed.SelectedIndex).ToString
        ' Non-return types reset the multiplier to 1 before applying the unit's own value. Return
        ' types keep the multiplier loaded from the row.
        Select Case Noe_Faktor
            Case Zen_Noe_Faktor.F_K_Barghasht, Zen_Noe_Faktor.F_F_Barghasht
            Case Else
                txtZarib.Text = 1
        End Select
        Select Case cmbVahed.SelectedIndex
            ' Index 0 is the base unit, so no equivalent label is shown and the multiplier is
            ' locked.
            Case 0
                lblMoadel.Visible = False
                txtZarib.Enabled = False
            Case Else
                lblMoadel.Visible = True
                ' Other units take Num_Vahed as the multiplier. The box is editable, and the
                ' tolerance is recorded, only when is_Zarib is set.
                txtZarib.Text = zVahed(cmbVahed.SelectedIndex).Num_Vahed
                If zVahed(cmbVahed.SelectedIndex).is_Zarib Then
                    txtZarib.Enabled = True
                    xZarib = zVahed(cmbVahed.SelectedIndex).Num_Vahed
                    xTolerans = zVahed(cmbVahed.SelectedIndex).Tolerans
                Else
                    txtZarib.Enabled = False
                End If
        End Select
        ' Return types show the equivalent label for every unit, including the base unit.
        Select Case Noe_Faktor
            Case Zen_Noe_Faktor.F_K_Barghasht, Zen_Noe_Faktor.F_F_Barghasht
                lblMoadel.Visible = True
        End Select

    End Sub

    Private Sub txtNUM_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtNUM.TextChanged
        If lblMoadel.Visible = True And cmbVahed.Items.Count > 0 Then
            ' Shows quantity times multiplier followed by the base unit name. For example, 3 and
            ' 12 give 36.
            lblMoadel.Text = "معادل " & Val(txtNUM.Text) * Val(txtZarib.Text) & " " & Name_VH2
        Else
            lblMoadel.Text = Nothing
        End If
        ' Every quantity or multiplier change also refreshes the totals.
        Price_Vahed_Z_Change(Price_Vahed, e)
    End Sub

    ''' <summary>
    ''' Rebuilds the unit list for the chosen item. Return types read their single stored line, from
    ''' TableName by TableCode or from A_Faktor_DTL by A_Code_FF, with columns aliased to the unit
    ''' layout. Other types union the base unit (Num_KVH 1, price from Get_A_Price) with the item's
    ''' extra units from A_Vahed_K.
    ''' </summary>
    Private Sub Z_S_Kala_Z_Change(ByVal sender As Object) Handles Z_S_Kala.Z_Change
        cmbVahed.Items.Clear()
        lblAlarm.Visible = False
        x_NUM = 0
        ' With no item text the unit list stays empty and no query runs.
        If Z_S_Kala.Text = "" Then Exit Sub
        Dim DS As New DataSet
        Select Case Noe_Faktor
            Case Zen_Noe_Faktor.F_K_Barghasht, Zen_Noe_Faktor.F_F_Barghasht
                If A_Code_FF = 0 Then
                    If E_Data.Open_Data(Me, DS, "SELECT K.Code_K, V2.Code_VH, V2.Name_VH, FF.Zarib AS Num_KVH, FF.Zarib,  1 as BGN, Num_F as Tolerans,VV.Name_VH  as Name_VH2,Price,Takhfif, Price as Price_Pish FROM dbo.A_T_Kala AS K  INNER JOIN " & TableName & " AS FF ON FF.Code_K = K.Code_K INNER JOIN dbo.A_Vahed AS V2 ON FF.Code_VH = V2.Code_VH  INNER JOIN  dbo.A_Vahed VV ON K.Code_VH = VV.Code_VH Where (ID_FF = " & Val(TableCode) & ")", Nothing, "DB") = False Then
                        ' A failed query disables Save, so an item without units cannot be saved.
                        CmdSave.Enabled = False
                        Exit Sub
                    End If
                Else
                    If E_Data.Open_Data(Me, DS, "SELECT K.Code_K, V2.Code_VH, V2.Name_VH, FF.Zarib AS Num_KVH, FF.Zarib,  1 as BGN, Num_F as Tolerans,VV.Name_VH  as Name_VH2,Price,Takhfif, Price as Price_Pish FROM dbo.A_T_Kala AS K  INNER JOIN dbo.A_Faktor_DTL  AS FF ON FF.Code_K = K.Code_K INNER JOIN dbo.A_Vahed AS V2 ON FF.Code_VH = V2.Code_VH  INNER JOIN  dbo.A_Vahed VV ON K.Code_VH = VV.Code_VH Where (ID_FF = " & A_Code_FF & ")", Nothing, "DB") = False Then
                        CmdSave.Enabled = False
                        Exit Sub
                    End If
                End If

            Case Else
                If E_Data.Open_Data(Me, DS, "Select 1, K.Code_K ,V.Code_VH ,  V.Name_VH ,1 as Num_KVH, 1 as Zarib, 0 as Tolerans, 1 as BGN,dbo.Get_A_Price(K.Code_K," & SF_Noe_Price & ",'" & cDate_F & "') AS Price_Pish FROM dbo.A_T_Kala AS K INNER JOIN dbo.A_Vahed AS V ON K.Code_VH = V.Code_VH Where K.Code_K  = " & Z_S_Kala.z_ID & " Union SELECT 2, K.Code_K,V2.Code_VH ,  V2.Name_VH , VH.Num_KVH, VH.Zarib, VH.Tolerans, VH.BGN,Price_Pish FROM dbo.A_T_Kala AS K INNER JOIN dbo.A_Vahed_K AS VH ON K.Code_K = VH.Code_K INNER JOIN dbo.A_Vahed AS V2 ON VH.Code_VH = V2.Code_VH Where K.Code_K  = " & Z_S_Kala.z_ID, Nothing, "DB") = False Then
                    CmdSave.Enabled = False
                    Exit Sub
                End If
        End Select
        CmdSave.Enabled = True
        ' With no rows, Save stays enabled but cmbVahed and zVahed are left empty.
        If DS.Tables("DB").Rows.Count = 0 Then Exit Sub
        ' Row 0 becomes the base unit, and its name is used for the stock, threshold and
        ' equivalent labels.
        cmbVahed.Items.Add(DS.Tables("DB").Rows(0).Item("Name_VH"))
        Name_VH2 = DS.Tables("DB").Rows(0).Item("Name_VH")
        txtZarib.Text = 1
        ' Only new sales lines get a starting price, chosen by Noe_Price in A_Setting: zero, the
        ' item's default, the latest A_Faktor_DTL price whose Code_F starts with 11 or with 21
        ' (highest Code_F), or A_MinRate_Forosh.
        If TableCode = 0 And Noe_Faktor = Mdls_Anbar.Zen_Noe_Faktor.F_Forosh Then
            A_Price_Forosh = E_Data.Find_Data(Me, "Select Noe_Price From A_Setting")
            Select Case A_Price_Forosh
                Case A_Noe_Price.Price_0
                    Price_Vahed.z_Price = 0
                Case A_Noe_Price.Price_Kala
                    Price_Vahed.z_Price = DS.Tables("DB").Rows(0).Item("Price_Pish")
                Case A_Noe_Price.Price_Kharid
                    Price_Vahed.z_Price = E_Data.Find_Data(Me, "Select Top 1 Price From A_Faktor_DTL Where LEFT(Code_F,2)= 11 AND Code_K =" & Z_S_Kala.z_ID & " Order By Code_F Desc")
                Case A_Noe_Price.Price_Forosh
                    Price_Vahed.z_Price = E_Data.Find_Data(Me, "Select Top 1 Price From A_Faktor_DTL Where LEFT(Code_F,2)= 21 AND Code_K =" & Z_S_Kala.z_ID & " Order By Code_F Desc")
                Case A_Noe_Price.Price_AVG
                    ' The last argument is Noe_Faktor and cCode_F concatenated into a single
                    ' number.
                    Price_Vahed.z_Price = E_Data.Find_Dual_Data(Me, "Select dbo.A_MinRate_Forosh(" & Z_S_Kala.z_ID & "," & Z_S_Anbar.z_ID & ",'" & Dore_S_Date & "','" & cDate_F & "'," & Noe_Faktor & cCode_F & ")", Nothing, Nothing, Nothing, Nothing, Nothing, Nothing)
            End Select
        End If
        ' Stock from dbo.A_Mojody for this item, store and date, with null turned into 0.
        Mojody_ALL = E_Data.Find_Data(Me, "Select isnull(dbo.A_Mojody(" & Val(Z_S_Kala.z_ID) & "," & Val(Z_S_Anbar.z_ID) & "," & 0 & ",'" & cDate_F & "'),0) as mojody")
        lblMojodi.Text = Mojody_ALL & " " & cmbVahed.Items(0).ToString
        Had_Sefaresh = E_Data.Find_Data(Me, "Select Had_K From A_T_Kala Where Code_K=" & Val(Z_S_Kala.z_ID))
        lblHad.Text = Had_Sefaresh & " " & cmbVahed.Items(0).ToString
        ' The array is sized to the row count. For entry 0, only Index and Code_VH are set here;
        ' its name is filled only in the return branch.
        ReDim zVahed(DS.Tables("DB").Rows.Count - 1)
        zVahed(0).Index = 0
        zVahed(0).Code_VH = Val(DS.Tables("DB").Rows(0).Item("Code_VH"))
        For i As Integer = 1 To DS.Tables("DB").Rows.Count - 1
            zVahed(i).Index = i
            zVahed(i).Code_VH = Val(DS.Tables("DB").Rows(i).Item("Code_VH"))
            zVahed(i).Name_Vh = DS.Tables("DB").Rows(i).Item("Name_VH").ToString
            zVahed(i).Num_Vahed = Val(DS.Tables("DB").Rows(i).Item("Num_KVH"))
            ' The Zarib column becomes is_Zarib. The base row has 1 in non-return queries, so the
            ' unit-0 branch is what locks it.
            zVahed(i).is_Zarib = DS.Tables("DB").Rows(i).Item("Zarib")
            zVahed(i).Tolerans = Val(DS.Tables("DB").Rows(i).Item("Tolerans"))
            cmbVahed.Items.Add(zVahed(i).Name_Vh)
        Next
        ' Return types copy the stored multiplier, quantity and prices. The stored Price is
        ' divided by the multiplier to undo the product S_Data saves. The quantity is kept in
        ' x_NUM as the return limit.
        Select Case Noe_Faktor
            Case Zen_Noe_Faktor.F_K_Barghasht, Zen_Noe_Faktor.F_F_Barghasht
                zVahed(0).Code_VH = Val(DS.Tables("DB").Rows(0).Item("Code_VH"))
                zVahed(0).Name_Vh = DS.Tables("DB").Rows(0).Item("Name_VH").ToString
                Name_VH2 = DS.Tables("DB").Rows(0).Item("Name_VH2").ToString
                x_NUM = Val(DS.Tables("DB").Rows(0).Item("Tolerans"))
                txtZarib.Text = Val(DS.Tables("DB").Rows(0).Item("Zarib"))
                txtNUM.Text = x_NUM
                Price_Vahed.z_Price = Val(DS.Tables("DB").Rows(0).Item("Price")) / txtZarib.Z_Val
                Price_Takhfif.z_Price = Val(DS.Tables("DB").Rows(0).Item("Takhfif"))
            Case Zen_Noe_Faktor.F_Forosh, Zen_Noe_Faktor.H_Forosh
                ' For sales types with a positive threshold, the alarm shows when stock is not
                ' above the threshold. With a threshold of 10, a stock of 10 alarms and 11 does
                ' not.
                If Had_Sefaresh > 0 Then
                    If Not (Mojody_ALL > Had_Sefaresh) Then lblAlarm.Visible = True
                End If
        End Select

        ' Selecting index 0 fires cmbVahed_SelectedIndexChanged, which applies the base unit
        ' settings.
        If cmbVahed.Items.Count > 0 Then cmbVahed.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Loads the row whose ID_FF equals TableCode. Setting the store and item ids must come first,
    ''' because the unit loop matches the stored Code_VH against zVahed, which must already hold the
    ''' loaded item's units.
    ''' </summary>
    Public Sub L_data()
        ' Any runtime error jumps to L0 and is reported through Error_Box.
        On Error GoTo L0
        Dim DS_DT As New DataSet
        If E_Data.Open_Data(Me, DS_DT, "Select Code_AN,Code_K,Sharh_K,Code_VH,Num_F,Zarib,Price,Takhfif,Takhfif_P,Price_M,Fild1,Fild2 from " & TableName & " Where ID_FF = " & TableCode, Nothing, "DB") = False Then Exit Sub
        Dim E_ST = DS_DT.Tables("DB")
        If E_ST.Rows.Count = 0 Then Exit Sub
        EditMode = True
        Code_AN = Val(E_ST.Rows(0).Item("Code_AN").ToString)
        Z_S_Anbar.z_ID = Code_AN
        Z_S_Kala.z_ID = Val(E_ST.Rows(0).Item("Code_K").ToString)
        txtSharh.Text = E_ST.Rows(0).Item("Sharh_K").ToString
        For i As Integer = 0 To zVahed.Length - 1
            If zVahed(i).Code_VH = E_ST.Rows(0).Item("Code_VH") Then cmbVahed.SelectedIndex = i
        Next
        ' Quantity and multiplier are set after the unit, because selecting a unit overwrites
        ' txtZarib.
        txtNUM.Text = Val(E_ST.Rows(0).Item("Num_F"))
        txtZarib.Text = Val(E_ST.Rows(0).Item("Zarib"))
        ' Prices are stored multiplied by the multiplier, so dividing restores the per-unit price.
        ' A stored 12000 with multiplier 12 gives 1000.
        Price_Vahed.z_Price = Val(E_ST.Rows(0).Item("Price")) / txtZarib.Z_Val_Ashar
        Price_Takhfif.z_Price = Val(E_ST.Rows(0).Item("Takhfif")) / txtZarib.Z_Val_Ashar
        txt_Takhfif.Text = Val(E_ST.Rows(0).Item("Takhfif_P"))
        TXT_Fild_1.Text = ESH_Public.Null_Load(E_ST.Rows(0).Item("Fild1"))
        TXT_Fild_2.Text = ESH_Public.Null_Load(E_ST.Rows(0).Item("Fild2"))
        ' Recomputes the totals from the restored values.
        Price_Vahed_Z_Change(Price_Vahed, Nothing)
        Exit Sub
L0:
        MdlsPoblic.E_Error.Error_Box(Err, Me, "L_Data_" & Me.Text, True, "")
    End Sub

    ''' <summary>
    ''' Returns True only after a successful write. Every other exit returns False.
    ''' </summary>
    Private Function S_Data() As Boolean
        On Error GoTo L0
        ' The base unit forces a multiplier of 1, whatever the text box holds.
        Dim Zarib As Double = IIf(cmbVahed.SelectedIndex = 0, 1, Val(txtZarib.Text))
        Dim NUM As Double
        Dim num_t As Double
        Dim price_M As Double
        Select Case Noe_Faktor
            Case Zen_Noe_Faktor.F_Kharid, Zen_Noe_Faktor.H_Kharid
                ' Only purchase types set Price_M; for other types it stays 0. For example, (1000
                ' - 100) × 12 gives 10800.
                price_M = (Price_Vahed.z_Price - Price_Takhfif.z_Price) * Zarib
                NUM = Val(txtNUM.Text) * Zarib
            Case Zen_Noe_Faktor.F_Forosh, Zen_Noe_Faktor.H_Forosh
                NUM = Val(txtNUM.Text) * Zarib
                ' Number_Ch sums base quantities of other rows for this item in TableName.
                ' Forosh_Be sums the rows in A_Faktor_DTL whose Code_F is 21 followed by cCode_F.
                ' Their difference and NUM go to Mdl_A_Mojodi, and a failed stock check sends
                ' focus back to the quantity box.
                Dim Number_Ch As Double = E_Data.Find_Data(Me, "Select isnull(Sum(Num_F*Zarib),0) from " & TableName & " Where Code_K = " & Val(Z_S_Kala.z_ID) & " AND ID_FF <> " & Val(TableCode))
                Dim Forosh_Be As Double = E_Data.Find_Data(Me, "Select isnull(Sum(Num_F*Zarib),0) from A_Faktor_DTL Where Code_K = " & Val(Z_S_Kala.z_ID) & " AND Code_F = 21" & cCode_F)
                If Not Mdl_A_Mojodi(Me, NUM, Number_Ch - Forosh_Be, Val(Z_S_Kala.z_ID), Z_S_Anbar.z_ID, 0, cDate_F, True) Then
                    txtNUM.Focus()
                    Exit Function
                End If
                ' Asks for confirmation when the stock remaining after this line is at or below
                ' the threshold. For example, stock 50, NUM 45 and threshold 10 leave 5, so the
                ' user is asked; any answer other than Yes cancels the save.
                If Not Had_Sefaresh <= 0 Then
                    If Mojody_ALL - NUM <= Had_Sefaresh Then
                        lblAlarm.Visible = True
                        If MdlsPoblic.E_Error.MDL_MsgBox(lblAlarm.Text, ESH.Error.ESH_Error.Noe_Msgbox.Vrk_Nh, "حد سفارش") = Microsoft.VisualBasic.MsgBoxResult.Yes Then
                        Else
                            Exit Function
                        End If

                    End If
                End If
            Case Zen_Noe_Faktor.F_K_Barghasht, Zen_Noe_Faktor.F_F_Barghasht
                ' Return types use the typed multiplier even for the base unit. The limit is
                ' compared with the typed quantity, not the base quantity NUM.
                Zarib = Val(txtZarib.Text)
                NUM = Val(txtNUM.Text) * Zarib
                num_t = x_NUM
                If Not num_t = 0 And num_t < Val(txtNUM.Text) Then
                    MdlsPoblic.E_Error.MDL_MsgBox("عدد وارد شده شما بيشتر از مقدار قابل برگشت كالا مي باشد", ESH.Error.ESH_Error.Noe_Msgbox.Trk, "موجودي كالا")
                    txtNUM.Focus()
                    Exit Function
                End If
                ' Rejects the item when another row of TableName (other than this one) already
                ' holds it.
                If E_Data.Find_Data(Me, "Select Code_K From " & TableName & " Where Code_K = " & Z_S_Kala.z_ID & " AND ID_FF <> " & Val(TableCode)) > 0 Then
                    MdlsPoblic.E_Error.MDL_MsgBox("اين كالا قبلا انتخاب و برگشتي آن ثبت شده است", ESH.Error.ESH_Error.Noe_Msgbox.Trk, "برگشت كالا")
                    Exit Function
                End If
        End Select
        If price_M <= 0 Then
        End If
        Dim Sql As String = Nothing
        Select Case TableCode
            ' A positive TableCode updates that row; 0 inserts a new one.
            Case Is > 0
                Sql = "UPDATE " & TableName & " SET Code_AN=@Code_AN,Code_K=@Code_K,Sharh_K=@Sharh_K,Code_VH=@Code_VH,Num_F=@Num_F,Zarib=@Zarib,Price=@Price,Takhfif=@Takhfif,Takhfif_P=@Takhfif_P,Price_M=@Price_M,ID_FF_B=@ID_FF_B,Fild1=@Fild1,Fild2=@Fild2 WHERE ID_FF = @STID "
            Case 0
                Sql = "INSERT INTO " & TableName & "("
                Sql &= "Code_AN,Code_K,Sharh_K,Code_VH,Num_F,Zarib,Price,Takhfif,Takhfif_P,Price_M,ID_FF_B,Fild1,Fild2"
                Sql &= ") Values ("
                Sql &= "@Code_AN,@Code_K,@Sharh_K,@Code_VH,@Num_F,@Zarib,@Price,@Takhfif,@Takhfif_P,@Price_M,@ID_FF_B,@Fild1,@Fild2"
                Sql &= ")"
        End Select
        Dim Parametr As New Databank.ESH_ParametrCollection
        ' @STID is added every time, though only the UPDATE text uses it.
        Parametr.Add("@STID", SqlDbType.BigInt, TableCode, False, 0)
        Parametr.Add("@Code_AN", SqlDbType.Int, Val(Z_S_Anbar.z_ID), False, 0)
        Parametr.Add("@Code_K", SqlDbType.Int, Val(Z_S_Kala.z_ID), False, 0)
        Parametr.Add("@Sharh_K", SqlDbType.VarChar, txtSharh.Text.Trim, False, 0)
        ' The unit code comes from zVahed at the selected combo index, which keeps the two
        ' aligned.
        Parametr.Add("@Code_VH", SqlDbType.Int, zVahed(cmbVahed.SelectedIndex).Code_VH, False, 0)
        Parametr.Add("@Num_F", SqlDbType.Money, txtNUM.Z_Val_Ashar, False, 0)
        Parametr.Add("@Zarib", SqlDbType.SmallMoney, Zarib, False, 0)
        ' Price and Takhfif are stored per selected unit, multiplied by Zarib. L_data divides them
        ' back.
        Parametr.Add("@Price", SqlDbType.Money, Val(Price_Vahed.z_Price) * Zarib, False, 0)
        Parametr.Add("@Takhfif", SqlDbType.Int, Val(Price_Takhfif.z_Price) * Zarib, False, 0)
        Parametr.Add("@Takhfif_P", SqlDbType.Int, txt_Takhfif.Z_Val, False, 0)
        Parametr.Add("@Price_M", SqlDbType.Money, price_M, False, 0)
        Parametr.Add("@Fild1", SqlDbType.VarChar, TXT_Fild_1.Text.Trim, False, 0)
        Parametr.Add("@Fild2", SqlDbType.VarChar, TXT_Fild_2.Text.Trim, False, 0)
        ' ID_FF_B gets A_Code_FF when it is positive, and a database null otherwise.
        If Mdls_Anbar.A_Code_FF > 0 Then
            Parametr.Add("@ID_FF_B", SqlDbType.Int, Mdls_Anbar.A_Code_FF, False, 0)
        Else
            Parametr.Add("@ID_FF_B", SqlDbType.Int, Nothing, True, 0)
        End If

        ' On success the form is cleared for the next line, the caller is notified and True is
        ' returned. On failure the entries stay on screen.
        If E_Data.ExecuteNonquery(Me, Sql, CommandType.Text, Parametr.Params, True, 0) Then
            Empty()
            Meform.Sma()
            Return True
        End If
        Exit Function
L0:
        MdlsPoblic.E_Error.Error_Box(Err, Me, "S_Data_" & Me.Text, True, "")
    End Function

    ''' <summary>
    ''' Resets item-related inputs for a new line. The store and description are not cleared, so
    ''' consecutive lines keep them.
    ''' </summary>
    Private Sub Empty()
        Z_S_Kala.Clear()
        cmbVahed.Items.Clear()
        txtNUM.Clear()
        txtZarib.Clear()
        lblHorof.Text = ""
        lblMoadel.Text = ""
        lblVahed.Text = ""
        Price_Vahed.Clear()
        Price_Jame.Clear()
        Price_Takhfif.Clear()
        TableCode = 0
        ' Leaves one default unit entry until the next item is picked.
        ReDim zVahed(0)
        EditMode = False
        x_Zarib = 0
        txt_Takhfif.Clear()
        TXT_Fild_1.Clear()
        TXT_Fild_2.Clear()
    End Sub

    ''' <summary>
    ''' Public so other code can trigger a save. It does nothing when the button is hidden or
    ''' disabled.
    ''' </summary>
    Public Sub CmdSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdSave.Click
        If Not CmdSave.Visible = True Or Not CmdSave.Enabled Then Exit Sub

        If Z_S_Anbar.Text = Nothing Then
            MdlsPoblic.E_Error.EmptyError(Z_S_Anbar, Z_S_Anbar.z_Caption, "")
            Exit Sub
        End If
        If Z_S_Kala.Text = Nothing Then
            MdlsPoblic.E_Error.EmptyError(Z_S_Kala, Z_S_Kala.z_Caption, "")
            Exit Sub
        End If
        If Val(txtNUM.Text) <= 0 Then
            MdlsPoblic.E_Error.EmptyError(txtNUM, " مقدار", "")
            Exit Sub
        End If
        If Price_Vahed.Visible Then
            ' An equal discount is also rejected: a price of 1000 with a discount of 1000 fails.
            If Price_Vahed.z_Price <= Price_Takhfif.z_Price Then
                MdlsPoblic.E_Error.EmptyError(Price_Takhfif, "تخفيف", "میزان تخفیف بیشتر از ارزش کالا است")
                Exit Sub
            End If
        End If
        ' Applies only to editable multipliers, using the range recorded when the unit was
        ' selected.
        If txtZarib.Enabled Then
            If Val(txtZarib.Text) > (xZarib + xTolerans) Or Val(txtZarib.Text) < (xZarib - xTolerans) Then
                MdlsPoblic.E_Error.EmptyError(txtZarib, "", "ميزان ضريب متغير وارد شده بيشتر از ميزان تعريف كالا است")
                Exit Sub
            End If
        End If
        Select Case Noe_Faktor
            Case Zen_Noe_Faktor.F_Forosh, Zen_Noe_Faktor.H_Forosh

        End Select

        S_Data()
        ' Focus returns to the store when it is empty, otherwise to the item for the next line.
        If Z_S_Anbar.Text = "" Then
            Z_S_Anbar.Focus()
        Else
            Z_S_Kala.Focus()
        End If

    End Sub

    Private Sub Price_Jame_Z_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Price_Jame.Z_KeyPress
        ' A zero quantity or multiplier skips the division.
        If Val(txtNUM.Text) * Val(txtZarib.Z_Val_Ashar) = 0 Then Exit Sub
        ' Back-computes the unit price from the total. For example, 32400 / (3 × 12) = 900, plus a
        ' discount of 100 gives 1000.
        Price_Vahed.z_Price = Math.Round((Price_Jame.z_Price / (Val(txtNUM.Text) * Val(txtZarib.Z_Val_Ashar))) + Price_Takhfif.z_Price)
    End Sub

    Private Sub CmdSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSelect.Click
        ' Toggles the price popup. A click while it is visible only hides it; otherwise it is
        ' placed left of the button inside GR_Rial and filled.
        ListBox1.Items.Clear()
        If ListBox1.Visible = True Then
            ListBox1.Visible = False
            Exit Sub
        End If
        ListBox1.Top = CmdSelect.Top + GR_Rial.Top
        ListBox1.Left = CmdSelect.Left + GR_Rial.Left - ListBox1.Width
        ListBox1.Visible = True

        ' Each call stores its price in lisT_Price at the same index as the list item, so a
        ' double-click maps the row to its price.
        ListBox1.Items.Add(L_DD(0, "قیمت پیش فرض: ", ""))
        ListBox1.Items.Add(L_DD(1, "قیمت میانگین: ", ""))
        ListBox1.Items.Add(L_DD(2, "آخرین خرید قبل این تاریخ", 11))
        ListBox1.Items.Add(L_DD(3, "آخرین خرید: ", 11))
        ListBox1.Items.Add(L_DD(4, "آخرین فروش قبل این تاریخ", 21))
        ListBox1.Items.Add(L_DD(5, "آخرین فروش: ", 21))
        ' The last two entries append a Code_AP filter so that only this customer's documents
        ' count.
        ListBox1.Items.Add(L_DD(6, "آخرین خرید از این شخص: ", 11 & " AND F.Code_AP = " & Custumer_ID))
        ListBox1.Items.Add(L_DD(7, "آخرین فروش به این شخص: ", 21 & " AND F.Code_AP = " & Custumer_ID))
    End Sub

    ''' <summary>
    ''' ID_Ls picks the query: 0 gives the item's Price_Pish, 1 gives A_MinRate_Forosh, 2 and 4 give
    ''' the latest document with Noe_F equal to the filter on or before cDate_F, and the others give
    ''' the latest such document with no date limit. Returns the label, date_F and the formatted
    ''' price separated by tabs.
    ''' </summary>
    Private Function L_DD(ByVal ID_Ls As Long, ByVal First_Str As String, ByVal SQL_Filter As String)

        Dim price As Long
        Dim date_F As String = Nothing
        Select Case ID_Ls
            Case 0
                price = E_Data.Find_Dual_Data(Me, "Select Price_Pish,'' FROM dbo.A_T_Kala Where Code_K=" & Z_S_Kala.z_ID, date_F, Nothing, Nothing, Nothing, Nothing, Nothing)
            Case 1
                price = E_Data.Find_Dual_Data(Me, "Select dbo.A_MinRate_Forosh(" & Z_S_Kala.z_ID & "," & Z_S_Anbar.z_ID & ",'" & Dore_S_Date & "','" & cDate_F & "'," & Noe_Faktor & cCode_F & ")", Nothing, Nothing, Nothing, Nothing, Nothing, Nothing)
            Case 2, 4
                price = E_Data.Find_Dual_Data(Me, "Select Top 1 Price,Date_F From A_Faktor_DTL FF Inner Join A_Faktor F On F.Code_F = FF.Code_F Where F.Noe_F = " & SQL_Filter & " AND Code_K=" & Z_S_Kala.z_ID & " AND Date_F <= '" & cDate_F & "' Order By Date_F Desc", date_F, Nothing, Nothing, Nothing, Nothing, Nothing)
            Case Else
                price = E_Data.Find_Dual_Data(Me, "Select Top 1 Price,Date_F From A_Faktor_DTL FF Inner Join A_Faktor F On F.Code_F = FF.Code_F Where F.Noe_F = " & SQL_Filter & " AND Code_K=" & Z_S_Kala.z_ID & " Order By Date_F Desc", date_F, Nothing, Nothing, Nothing, Nothing, Nothing)
        End Select
        lisT_Price(ID_Ls) = price
        Return First_Str & vbTab & date_F & vbTab & ESH_Public.Mdl_Price_Format(price)
    End Function
    Private Sub ListBox1_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox1.DoubleClick
        ' Copies the chosen popup price into the unit price, which also refreshes the totals
        ' through Z_Change.
        Price_Vahed.z_Price = lisT_Price(ListBox1.SelectedIndex)
        ListBox1.Visible = False
    End Sub

    Private Sub cmdKartex_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdKartex.Click
        ' Opens the item's card for the current store and date, but only when an item is chosen.
        If Val(Z_S_Kala.z_ID) > 0 Then
            Mdl_A_G_Kardex(Me, Zen_Noe_Prv.zn_A_Kardex, Val(Z_S_Kala.z_ID), Val(Z_S_Anbar.z_ID), cDate_F, "", 0, 0)
        End If

    End Sub

    Private Sub txt_Takhfif_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_Takhfif.TextChanged
        ' Converts the percent into an amount. For example, a unit price of 1000 at 10 percent
        ' gives a discount of 100; nothing changes unless both values are positive.
        If Price_Vahed.z_Price > 0 And txt_Takhfif.Z_Val > 0 Then Price_Takhfif.z_Price = Price_Vahed.z_Price * txt_Takhfif.Z_Val / 100
    End Sub
End Class
