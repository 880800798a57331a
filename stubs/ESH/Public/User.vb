' Stand-in for ESH.Public.User: the logged-in user, his permissions and the shortcut table they refer to.
Namespace ESH.Public
    Public Class User
        ' Kinds of entry in the user log (User_Opr.Noe_SU), in the order of the log report's list:
        ' login, logout, report, delete, save, report edit.
        Public Enum ZS_User_Log
            Login = 0
            Logout = 1
            Report = 2
            Delete = 3
            Save = 4 : Add = 4 : Add_Data = 4 : DataEntry = 4 : zu_Save = 4 : zl_SaveData = 4 : zs_sLog_New = 4 : zs_ADD_V = 4
            Edit = 4 : Edit_ = 4 : ed = 4 : l_Edit = 4 : uls_Edit = 4 : Edit_View = 4 : Edit_Setting = 4 : EConstructorChanges = 4
            z_Update = 4 : ZE_Update = 4 : WindowsUpdate = 4 : US_UA = 4 : Hs_Sanad = 4 : LU_Sanad = 4 : ZN_Sanad_Promotion = 4 : zu_S_Enqelab = 4
            Report_Edit = 5
        End Enum
        ' Levels: 1 is the highest. A user sees and sets levels from his own down.
        Public Enum ZS_User_Levle
            zAdmin = 1 : S_L_Admin = 1
            User_Modir_Mali = 2
            User_Hesabdar = 3
            User_Karbar = 4
        End Enum
        Public Shared ReadOnly Level_Caption() As String = {"", "مدير سيستم", "مدير مالي", "حسابدار", "كاربر"}

        Public Structure zUser_Info
            Public Code_User As Long
            Public Name_User As String
            Public Pass_User As String
            Public Level_User As Integer
            Public User_Delete As Boolean, User_BGN As Boolean, User_Edit As Boolean, User_New As Boolean, User_Short As Boolean
            Public User_SMS As Boolean, User_Report As Boolean, User_Report_Edit As Boolean, User_Report_Save As Boolean
            Public Sanad_New As Boolean, Sanad_Delete As Boolean, Sanad_Edit As Boolean, Sanad_View As Boolean
            Public MSH_Print As Boolean, MSH_Export As Boolean
        End Structure
        Public Structure Short_Obj
            Public zID_Sc As Integer
            Public zName As String
            Public zCaption As String
            Public Visible As Boolean
        End Structure

        Public z_User As zUser_Info
        ' The shortcut table, indexed by shortcut id (filled by the program's MDL_Short_Load).
        Public Short_z_Obj(255) As Short_Obj
        ' The ids of the shortcuts the user is allowed.
        Public SC_ZObU() As String = New String(0) {}

        ' Raised with the text to show when a permission is refused.
        Public Event MSG_Box(ByVal Message As String)

        Private Shared Function Key_Name(ByVal cName As String) As String
            cName = If(cName, "").Trim.ToLowerInvariant
            For Each xPre As String In {"frm_", "zn_"}
                If cName.StartsWith(xPre) Then Return cName.Substring(xPre.Length)
            Next
            Return cName
        End Function

        ' Whether the user may use the form or job named (a form name, a Ze_Noe_Main name or a right
        ' such as "User_New"). The system administrator may use all; a name that is not in the shortcut
        ' table is not guarded.
        Public Function Mdl_User_FormS(ByVal cName As String, Optional ByVal Is_Msg As Boolean = False) As Boolean
            If z_User.Level_User = ZS_User_Levle.zAdmin Then Return True
            Dim xKey As String = Key_Name(cName), Is_Found As Boolean = False
            For Each xObj As Short_Obj In Short_z_Obj
                If xObj.zName <> "" AndAlso Key_Name(xObj.zName) = xKey Then
                    Is_Found = True
                    If SC_ZObU IsNot Nothing AndAlso Array.IndexOf(SC_ZObU, CStr(xObj.zID_Sc)) >= 0 Then Return True
                End If
            Next
            If Not Is_Found Then Return True
            Return Mdl_Refuse(Is_Msg, "شما اجازه دسترسي به اين بخش را نداريد")
        End Function

        Private Function Mdl_Refuse(ByVal Is_Msg As Boolean, ByVal Message As String) As Boolean
            If Is_Msg Then RaiseEvent MSG_Box(Message)
            Return False
        End Function

        Public Function Mdl_User_New(Optional ByVal Is_Msg As Boolean = True) As Boolean
            Return z_User.User_New OrElse Mdl_Refuse(Is_Msg, "شما اجازه ثبت اطلاعات جديد را نداريد")
        End Function
        Public Function Mdl_User_Edit(Optional ByVal Is_Msg As Boolean = True) As Boolean
            Return z_User.User_Edit OrElse Mdl_Refuse(Is_Msg, "شما اجازه اصلاح اطلاعات را نداريد")
        End Function
        Public Function Mdl_User_Delete(Optional ByVal Is_Msg As Boolean = True) As Boolean
            Return z_User.User_Delete OrElse Mdl_Refuse(Is_Msg, "شما اجازه حذف اطلاعات را نداريد")
        End Function
        Public Function Mdl_User_Report_Save(Optional ByVal Is_Msg As Boolean = True) As Boolean
            Return z_User.User_Report_Save OrElse Mdl_Refuse(Is_Msg, "شما اجازه ذخيره گزارش را نداريد")
        End Function
        Public Function Mdl_User_SMS(Optional ByVal Is_Msg As Boolean = True) As Boolean
            Return z_User.User_SMS OrElse Mdl_Refuse(Is_Msg, "شما اجازه ارسال پيامك را نداريد")
        End Function

        ' Fills the list with the levels: all of them, or those from the user's own level down, so
        ' that item i is level (own level + i).
        Public Sub Mdl_Lelvel_Local(ByVal cCombo As Object, Optional ByVal Is_All As Boolean = False)
            Dim xFirst As Integer = If(Is_All, 1, Math.Max(1, z_User.Level_User))
            cCombo.Items.Clear()
            For I As Integer = xFirst To Level_Caption.Length - 1
                cCombo.Items.Add(Level_Caption(I))
            Next
            If cCombo.Items.Count > 0 Then cCombo.SelectedIndex = 0
        End Sub
    End Class
End Namespace
