Imports System.Windows.Forms

''' <summary>
''' An entry that a form refuses with an OK-only message (RALVELIN_Error.MDL_MsgBox answers it as Yes)
''' is not saved, and its dialog stays open: a workshop (frm_MSH -> frm_WorkShop) and an item field
''' (frmListFields -> frmAddFields).
''' </summary>
<Collection("Database")>
Public Class RefusedEntryTests
    ''' <summary>
    ''' Open runs before each fact, because each fact gets a new instance of the class.
    ''' </summary>
    Public Sub New(server As SqlServerFixture)
        Open()
    End Sub

    <Fact>
    Public Sub Workshop_WithEmptyCodeOrName_IsRefusedAndNothingSaved()
        Dim count = "SELECT COUNT(*) FROM S_Workshop"
        Dim before = CInt(Scalar(count))
        ' The shared form kind is set to workshops before frm_MSH is constructed.
        MdlsPoblic.pub_Noe_Form = Z_SH.Ze_Noe_Main.S_Workshop
        Using f As New frm_MSH
            f.Show()
            ' Index (1) is the refusal message, the window after the dialog; the dialog stays open
            ' until Run cancels it.
            Assert.Contains("کد کارگاه نامعتبر است", Click(f.CmdNew, Answer(Of frm_WorkShop)(
                Sub(d)
                    d.txt_Name.Text = "کارگاه آزمون دوازده"
                    d.CmdSave.PerformClick()
                End Sub), Reply(DialogResult.OK))(1))
            Assert.Contains("نام کارگاه نامعتبر است", Click(f.CmdNew, Answer(Of frm_WorkShop)(
                Sub(d)
                    d.txtCode.Text = "1201"
                    d.CmdSave.PerformClick()
                End Sub), Reply(DialogResult.OK))(1))
        End Using
        ' The row count must be unchanged after both refusals.
        Assert.Equal(before, CInt(Scalar(count)))
    End Sub

    <Fact>
    Public Sub ItemField_WithEmptyEnglishName_IsRefusedAndTheDialogStaysOpen()
        ' Abort is only a starting value, and the answer overwrites it.
        Dim result = DialogResult.Abort
        Using f As New frmListFields
            f.Show()
            Dim seen = Click(f.CmdNew, Answer(Of frmAddFields)(
                Sub(d)
                    d.txtFrsName.Text = "قلم آزمون دوازده"
                    d.CmdSave.PerformClick()
                    ' The result is read right after the refused save, before Run cancels the
                    ' window, so None shows that the dialog did not close itself.
                    result = d.DialogResult
                End Sub), Reply(DialogResult.OK))
            Assert.Contains("نام فیلد نامعتبر است", seen(1))
        End Using
        Assert.Equal(DialogResult.None, result)
    End Sub
End Class
