' Stand-in for ESH.Error.ESH_Error: the program's message box, its error box and the error log it writes.
Namespace ESH.Error
    Public Class ESH_Error
        ' Kinds of message. Callers also pass the numbers and MsgBoxStyle values: 0 information,
        ' 1 warning, 2 error, 4 and 5 a question answered Yes or No (5 with a warning sign).
        Public Enum Noe_Msgbox
            MsgBox_Info = 0 : Msg_Info = 0 : Kh_Information = 0 : msg_Information = 0 : vbInformation = 0 : vbNormal = 0 : information_ = 0
            Nofication_Ok = 0 : vbInformation_Ok = 0 : zs_Information = 0
            Warning = 1 : Kh_Warning = 1 : msgwarning = 1 : Trk = 1 : Exclamation_ = 1 : Monaf = 1
            MsgBox_Error = 2 : MsgBox_Critical = 2 : vbCritical = 2 : Err = 2 : Error_Ok = 2 : zs_Error = 2 : Chon = 2
            MsgBox_Yes_No = 4 : Yes_No = 4 : YesNo = 4 : vbYesNo = 4 : msgbox_yesno = 4 : Msg_Ask = 4
            QuestionYes_No = 4 : vbQuestion_YesNo = 4 : Question_ = 4
            MsgBox_QDanger = 5 : Vrk_Nh = 5
        End Enum
        ' The first button is the default one.
        Public Enum Noe_Button
            OK = 0 : Kh_OK = 0 : vbOKOnly = 0 : vbDefaultButton1 = 0 : Btn_Default = 0 : OK_ = 0
        End Enum

        Public ESH_Public As ESH.Public.Poblic
        Public File_Log As String
        ' When set, boxes are not shown: every MDL_MsgBox answers this and the text is kept in
        ' Last_Message (for runs without a person at the screen, such as tests).
        Public Answer As MsgBoxResult = 0
        Public Last_Message As String

        Public Sub New(ByVal cPublic As ESH.Public.Poblic, ByVal cFile_Log As String)
            ESH_Public = cPublic
            File_Log = cFile_Log
        End Sub

        Public Function MDL_MsgBox(ByVal Message As String, Optional ByVal Noe As Noe_Msgbox = Noe_Msgbox.MsgBox_Info, Optional ByVal Title As String = "", Optional ByVal Button As Noe_Button = Noe_Button.OK) As MsgBoxResult
            Dim xButtons As MessageBoxButtons = MessageBoxButtons.OK
            Dim xIcon As MessageBoxIcon = MessageBoxIcon.Information
            Select Case CInt(Noe)
                Case 1 : xIcon = MessageBoxIcon.Warning
                Case 2 : xIcon = MessageBoxIcon.Error
                Case 3 : xButtons = MessageBoxButtons.YesNoCancel : xIcon = MessageBoxIcon.Question
                Case 4 : xButtons = MessageBoxButtons.YesNo : xIcon = MessageBoxIcon.Question
                Case 5 : xButtons = MessageBoxButtons.YesNo : xIcon = MessageBoxIcon.Warning
            End Select
            Last_Message = Message
            If Answer <> 0 Then Return Answer
            Return MessageBox.Show(Message, Title, xButtons, xIcon, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign Or MessageBoxOptions.RtlReading)
        End Function

        ' A required field is empty: says so (or gives the caller's own text) and puts the cursor there.
        Public Sub EmptyError(ByVal cControl As Object, ByVal Caption As String, Optional ByVal Message As String = "")
            If Message = "" Then Message = "لطفا " & Trim(Caption) & " را وارد كنيد"
            MDL_MsgBox(Message, Noe_Msgbox.Warning, Caption)
            Try
                cControl.Focus()
            Catch
            End Try
        End Sub

        Public Sub Error_Box(ByVal cErr As ErrObject, ByVal Meform As Object, Optional ByVal Place As String = "", Optional ByVal Is_Show As Boolean = True, Optional ByVal Extra As String = "")
            Error_Write(Meform, Place, cErr.Number, cErr.Description, Extra, Is_Show)
        End Sub

        Public Sub Error_Box(ByVal ex As Exception, ByVal Meform As Object, Optional ByVal Is_Show As Boolean = True, Optional ByVal Extra As String = "", Optional ByVal Tag As Object = Nothing)
            Error_Write(Meform, ex.TargetSite?.Name, 0, ex.Message, Extra & vbCrLf & ex.StackTrace, Is_Show)
        End Sub

        Private Sub Error_Write(ByVal Meform As Object, ByVal Place As String, ByVal Number As Integer, ByVal Description As String, ByVal Extra As String, ByVal Is_Show As Boolean)
            Dim Form_Name As String = ""
            Try
                Form_Name = Meform.Name & " (" & Meform.Text & ")"
            Catch
            End Try
            Try
                Dim xDir As String = IO.Path.GetDirectoryName(File_Log)
                If xDir <> "" AndAlso Not IO.Directory.Exists(xDir) Then IO.Directory.CreateDirectory(xDir)
                IO.File.AppendAllText(File_Log, Now.ToString("yyyy-MM-dd HH:mm:ss") & vbTab & Form_Name & vbTab & Place & vbTab & Number & vbTab & Description & vbTab & Extra & vbCrLf)
            Catch
            End Try
            If Is_Show Then MDL_MsgBox(Description & If(Place <> "", vbCrLf & Place, ""), Noe_Msgbox.MsgBox_Error, "خطا")
        End Sub
    End Class
End Namespace
