Imports Sarresid
Imports Sarresid.MdlsPoblic
Imports ESH.Public

''' <summary>The runtime services the program rests on: its encryption, user rights, Persian dates, numbers in words, the lock.</summary>
Public Class PublicTests

    ''' <summary>
    ''' Each of the four keys must produce a cipher text that differs from the plain text, holds no
    ''' single quote and decrypts back to the same text. The sample mixes digits, spaces and Persian
    ''' letters, so a key that works only on ASCII would fail here.
    ''' </summary>
    <Fact>
    Public Sub Stored_Secrets_Read_Back_With_The_Programs_Keys_Only()
        For Each xKey As String In {MdlsLock.Encript_Pass, MdlsLock.Encript_Level, MdlsLock.Encript_Back, Mdls_Update.Update_Enc}
            Dim xEnc As String = ESH_Public.Mdl_EncryptStr("102 103 رمز", xKey)
            Assert.NotEqual("102 103 رمز", xEnc)
            Assert.DoesNotContain("'", xEnc)
            Assert.Equal("102 103 رمز", ESH_Public.Mdl_DecryptStr(xEnc, xKey))
            ' The login finds the user by his encrypted password, so one text gives one cipher text.
            Assert.Equal(xEnc, ESH_Public.Mdl_EncryptStr("102 103 رمز", xKey))
        Next
        ' A password enciphered with Encript_Pass must not decrypt to the same text under
        ' Encript_Level, so each key reads back only what it wrote.
        Dim xPass As String = ESH_Public.Mdl_EncryptStr("1234", MdlsLock.Encript_Pass)
        Assert.NotEqual("1234", ESH_Public.Mdl_DecryptStr(xPass, MdlsLock.Encript_Level))
        Assert.Equal("", ESH_Public.Mdl_DecryptStr("", Mdls_Update.Update_Enc))
    End Sub

    <Fact>
    Public Sub Rights_Follow_The_Shortcut_Table_And_The_Users_Level()
        ' MDL_Short_Load fills the shortcut table before U borrows ESH_User's Short_z_Obj. SC_ZObU
        ' then gives U the codes 10 and 12. With these codes the checks below expect Frm_H_Sarfasl
        ' and Frm_H_Hesab to be allowed for User_Hesabdar, and Frm_HS_Sanad to be refused.
        Mdls_Sarresid.MDL_Short_Load()
        Dim U As New User With {.Short_z_Obj = ESH_User.Short_z_Obj}
        Dim Messages As New List(Of String)
        AddHandler U.MSG_Box, Sub(Message As String) Messages.Add(Message)
        U.z_User.Level_User = User.ZS_User_Levle.User_Hesabdar
        U.SC_ZObU = Split("10 12", " ")

        Assert.True(U.Mdl_User_FormS("Frm_H_Sarfasl", True))
        ' A form is found under its form name and under its Ze_Noe_Main name alike.
        Assert.True(U.Mdl_User_FormS("Frm_H_Hesab", True))
        Assert.True(U.Mdl_User_FormS(Z_SH.Ze_Noe_Main.zn_H_Hesab.ToString))
        ' Without the second argument a refusal raises no MSG_Box. With True it raises one, and
        ' the refusal from Mdl_User_New raises another, so Messages grows from 0 to 1 to 2.
        Assert.False(U.Mdl_User_FormS("Frm_HS_Sanad"))
        Assert.Empty(Messages)
        Assert.False(U.Mdl_User_FormS("Frm_HS_Sanad", True))
        Assert.Single(Messages)
        Assert.False(U.Mdl_User_New())
        Assert.Equal(2, Messages.Count)

        ' The system administrator may do everything.
        U.z_User.Level_User = User.ZS_User_Levle.zAdmin
        Assert.True(U.Mdl_User_FormS("Frm_HS_Sanad", True))

        ' A user's list of levels starts at his own: item i is level (own level + i).
        Dim Cmb As New ComboBox
        U.z_User.Level_User = User.ZS_User_Levle.User_Hesabdar
        ' The Boolean widens the list: at User_Hesabdar, False yields 2 levels and True yields 4.
        ' Calling it again replaces the earlier items rather than adding to them, or the count
        ' would be 6.
        U.Mdl_Lelvel_Local(Cmb, False)
        Assert.Equal(2, Cmb.Items.Count)
        U.Mdl_Lelvel_Local(Cmb, True)
        Assert.Equal(4, Cmb.Items.Count)
    End Sub

    <Fact>
    Public Sub Months_Are_Added_To_Persian_Dates()
        ' The day is kept when the target month has it and clamped to the month's last day when it
        ' does not. For example, 1402/06/31 plus one month gives 1402/07/30. Month 12 has a 30th
        ' day in 1403 but not in 1402, and the year rolls over in both directions.
        Assert.Equal("1402/07/30", ESH_Date.Mdl_Date_Add_Mah("1402/06/31", 1))
        Assert.Equal("1403/01/15", ESH_Date.Mdl_Date_Add_Mah("1402/12/15", 1))
        Assert.Equal("1403/12/30", ESH_Date.Mdl_Date_Add_Mah("1403/11/30", 1))
        Assert.Equal("1402/12/29", ESH_Date.Mdl_Date_Add_Mah("1402/11/30", 1))
        Assert.Equal("1401/12/29", ESH_Date.Mdl_Date_Add_Mah("1402/01/31", -1))
    End Sub

    <Fact>
    Public Sub A_Date_Is_Written_In_Words()
        Assert.Equal(" دوازده مرداد ماه سال هزار و چهارصد و دو", MdlsDate.Mdl_Date_sale(Nothing, "1402/05/12"))
        Assert.Equal("دوازده هزار و پانصد ريال", ESH_Adad.ConvertNumber(12500, Adad_To_Harf.Exchange.Rial))
        Assert.Equal("يك ميليون و يكصد و يك", ESH_Adad.ConvertNumber("1000101"))
    End Sub

    <Fact>
    Public Sub The_Lock_Refuses_And_Grants_No_Trial()
        ' With Answer set to Ok, every message box is answered at once, so the check runs
        ' unattended and logs to a temporary file. Is_Trial starts True so the test can see
        ' Check_Lock reset it. Both the refused check and the empty serial show that no lock is
        ' present.
        Dim xError As New ESH.Error.ESH_Error(ESH_Public, IO.Path.Combine(IO.Path.GetTempPath, "Sarresid_Lock.Log")) With {.Answer = MsgBoxResult.Ok}
        Dim xLock As New ESH.HardLock.E_Lock(xError, ESH_Public)
        Dim Is_Trial As Boolean = True
        Assert.False(xLock.Check_Lock(ESH.HardLock.E_Lock.xNoe_Software.Sarresid, "1403/01/01", Is_Trial, "123456"))
        Assert.False(Is_Trial)
        Assert.Equal("", xLock.GetSerial(Nothing))
    End Sub
End Class
