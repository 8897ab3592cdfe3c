' Holds the shortcut registry and the current user's permission codes, and places and saves
' shortcut buttons on a form. Short_z_Obj maps names to zID_Sc codes, SC_ZObU holds the codes
' granted at login, and Mdl_User_FormS compares the two. MDL_Short_Obj adds one button built from
' a shortcut description, and MDL_Short_Save_Data writes the form's buttons back to User_ShortCut.
Imports System.Data.SqlClient
Imports System.Math
Imports RALVELIN_Data.RALVELIN2_Data
Module MdlsShorcut
    Public Structure ZE_Short_Form
        Dim zName As String
        Dim zCaption As String
        Dim zID_Sc As Integer
        Dim Visible As Boolean
    End Structure
    ''' <summary>
    ''' 251 slots, 0 to 250, all scanned by Mdl_User_FormS.
    ''' </summary>
    Public Short_z_Obj(250) As ZE_Short_Form
    Public Const U_sc_Count = 199
    Public SC_ZCount As Integer
    ''' <summary>
    ''' Filled by Mdl_UserCheck with numeric text, which Mdl_User_FormS compares through Val.
    ''' </summary>
    Public SC_ZObU() As String
    ''' <summary>
    ''' bShort is late-bound, so it must expose Name, cColor, cTop, cLeft, Caption, cWidth, cHeight
    ''' and Pic or a runtime error follows. Setting Mind to Nothing only drops the local reference;
    ''' the button stays on MeForm.
    ''' </summary>
    Public Sub MDL_Short_Obj(ByVal MeForm As Object, ByVal xMind As Button, ByVal bShort As Object)
        Dim Mind As Button
        MeForm.Controls.Add(xMind)
        Mind = xMind
        Mind.Show()
        Mind.Name = bShort.Name
        Mind.UseVisualStyleBackColor = False

        Mind.FlatStyle = FlatStyle.Flat
        Mind.BackColor = bShort.cColor
        Mind.Top = bShort.cTop
        Mind.Left = bShort.cLeft
        Mind.Text = bShort.Caption
        Mind.Width = bShort.cWidth
        Mind.Height = bShort.cHeight
        Mind.BackgroundImage = bShort.Pic
        Mind.BackgroundImageLayout = ImageLayout.Stretch
        ' MDL_Short_Save_Data saves Tag as the zName column, so a button still holding this value
        ' is saved with it.
        Mind.Tag = "..."
        Mind = Nothing

    End Sub
    ''' <summary>
    ''' Writes the user's rows again, one per button on Meform: its Name, operation (Tag), caption,
    ''' colour (Win32), place, size and picture.
    ''' </summary>
    Public Function MDL_Short_Save_Data(ByVal Meform As System.Windows.Forms.Form, ByVal cUser As Int64) As Boolean
        ' Any error jumps to L0, is reported, and the function returns its default False.
        On Error GoTo L0
        If MDL_DB_Sql_Command(Meform, "delete from User_ShortCut Where Code_User = '" & cUser & "'", True, "") Then
        End If
        Dim Cmd As New SqlCommand("Insert Into User_ShortCut (Code_User,Name,zName,Caption,cColor,cTop,cLeft,cWidth,cHeight,Pic) " &
                                  "Values (@Code_User,@Name,@zName,@Caption,@cColor,@cTop,@cLeft,@cWidth,@cHeight,@Pic)", E_Data.Con)
        ' Only direct children of Meform are scanned, not buttons inside panels. One command is
        ' reused, with its parameters cleared for each button; ExecuteNonQuery needs E_Data.Con to
        ' be open already.
        For Each Mind As Control In Meform.Controls
            If TypeOf Mind Is Button Then
                Dim Pic As Object = DBNull.Value
                If Mind.BackgroundImage IsNot Nothing Then
                    Dim Ms As New System.IO.MemoryStream
                    Mind.BackgroundImage.Save(Ms, System.Drawing.Imaging.ImageFormat.Png)
                    Pic = Ms.ToArray
                End If
                Cmd.Parameters.Clear()
                Cmd.Parameters.AddWithValue("@Code_User", cUser)
                Cmd.Parameters.AddWithValue("@Name", Mind.Name)
                Cmd.Parameters.AddWithValue("@zName", CStr(Mind.Tag))
                Cmd.Parameters.AddWithValue("@Caption", Mind.Text)
                Cmd.Parameters.AddWithValue("@cColor", System.Drawing.ColorTranslator.ToWin32(Mind.BackColor))
                Cmd.Parameters.AddWithValue("@cTop", Mind.Top)
                Cmd.Parameters.AddWithValue("@cLeft", Mind.Left)
                Cmd.Parameters.AddWithValue("@cWidth", Mind.Width)
                Cmd.Parameters.AddWithValue("@cHeight", Mind.Height)
                Cmd.Parameters.Add("@Pic", System.Data.SqlDbType.Image).Value = Pic
                Cmd.ExecuteNonQuery()
            End If
        Next
        Return True
L0:
        E_Error.Error_Box(Err, Meform, "MDL_Short_Save_Data", True, "")
    End Function
End Module
