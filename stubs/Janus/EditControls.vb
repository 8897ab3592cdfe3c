' Stands in for Janus.Windows.EditControls (UIComboBox, UIComboBoxItem, ComboStyle) and
' Janus.Windows.GridEX.EditControls.CheckedComboBox (Janus Systems controls), over the Windows Forms
' ComboBox and CheckedListBox.
Namespace Janus.Windows.EditControls

    Public Enum ComboStyle
        Combo
        DropDownList
    End Enum

    Public Class UIFormatStyle
        Public Alpha As Integer
    End Class

    ' An item of a combo that has no data source: it shows Text and stands for Value.
    Public Class UIComboBoxItem
        ''' <summary>
        ''' IsSeparator and FormatStyle are kept but not used by this stub, so a separator item is
        ''' listed and can be selected like any other item, unlike the Janus combo, which draws it
        ''' as a dividing line.
        ''' </summary>
        Public Text As String, Value As Object, IsSeparator As Boolean
        Public ReadOnly FormatStyle As New UIFormatStyle

        Public Overrides Function ToString() As String
            Return Text
        End Function
    End Class

    Public Class UIComboBox
        Inherits System.Windows.Forms.ComboBox
        ''' <summary>
        ''' DropListFont is kept but not used, so the drop-down list shows in the combo's own Font,
        ''' unlike the Janus combo, which uses this font for its list.
        ''' </summary>
        Public DropListFont As Font, SelectInDataSource As Boolean

        Public Property ComboStyle As ComboStyle
            Get
                Return If(DropDownStyle = ComboBoxStyle.DropDownList, ComboStyle.DropDownList, ComboStyle.Combo)
            End Get
            Set(value As ComboStyle)
                DropDownStyle = If(value = ComboStyle.DropDownList, ComboBoxStyle.DropDownList, ComboBoxStyle.DropDown)
            End Set
        End Property

        ' The value of the selected item: its ValueMember field when bound, else the item's Value. Setting
        ' it selects the first item with an equal value (numbers compared as numbers), or none.
        Public Shadows Property SelectedValue As Object
            Get
                Return If(SelectedIndex < 0, Nothing, ValueOf(Items(SelectedIndex)))
            End Get
            Set(value As Object)
                Dim found = -1
                For i = 0 To Items.Count - 1
                    If value IsNot Nothing AndAlso Same(ValueOf(Items(i)), value) Then
                        found = i
                        Exit For
                    End If
                Next
                SelectedIndex = found
                ' A bound combo may take the first -1 back to its first item.
                If found < 0 Then SelectedIndex = -1
            End Set
        End Property

        Private Function ValueOf(item As Object) As Object
            If DataSource IsNot Nothing Then Return FilterItemOnProperty(item, ValueMember)
            Return If(TypeOf item Is UIComboBoxItem, CType(item, UIComboBoxItem).Value, item)
        End Function

        Private Shared Function Same(a As Object, b As Object) As Boolean
            If IsNumeric(a) AndAlso IsNumeric(b) Then Return CDec(a) = CDec(b)
            Return Convert.ToString(a) = Convert.ToString(b)
        End Function
    End Class

End Namespace

Namespace Janus.Windows.GridEX.EditControls

    ' A read-only box with the checked items' texts and a button that drops down the items with check
    ' boxes (and OK/Cancel buttons when DropDownButtonsVisible).
    Public Class CheckedComboBox
        Inherits UserControl
        Public ButtonOKText As String = "OK", ButtonCancelText As String = "Cancel", DropDownButtonsVisible As Boolean
        Public DropDownDisplayMember, DropDownValueMember As String
        Public ComboStyle As Global.Janus.Windows.EditControls.ComboStyle
        Public ReadOnly DropDownList As New GridEXDropDown
        Private ReadOnly Box As New TextBox With {.ReadOnly = True, .Dock = DockStyle.Fill}
        Private WithEvents Btn As New Button With {.Dock = DockStyle.Right, .Width = 18}
        Private _rows As New List(Of DataRowView), _checked As New List(Of Boolean)

        Public Sub New()
            Controls.Add(Box)
            Controls.Add(Btn)
            Height = Box.PreferredHeight
        End Sub

        Public WriteOnly Property DropDownDataSource As Object
            Set(value As Object)
                Dim v = If(TypeOf value Is DataTable, CType(value, DataTable).DefaultView, TryCast(value, DataView))
                _rows = If(v Is Nothing, New List(Of DataRowView), v.Cast(Of DataRowView).ToList())
                _checked = _rows.Select(Function(r) False).ToList()
                ShowText()
            End Set
        End Property

        Public Sub CheckAll()
            _checked = _rows.Select(Function(r) True).ToList()
            ShowText()
        End Sub

        Public WriteOnly Property CheckedValues As Object()
            Set(value As Object())
                _checked = _rows.Select(Function(r) value.Contains(r(DropDownValueMember))).ToList()
                ShowText()
            End Set
        End Property

        Private Function Texts() As List(Of String)
            Return _rows.Select(Function(r) Convert.ToString(r(DropDownDisplayMember))).ToList()
        End Function

        Private Sub ShowText()
            Box.Text = String.Join(", ", Texts().Where(Function(t, i) _checked(i)))
        End Sub

        Private Sub Btn_Paint(sender As Object, e As PaintEventArgs) Handles Btn.Paint
            ControlPaint.DrawComboButton(e.Graphics, Btn.ClientRectangle, ButtonState.Normal)
        End Sub

        Private Sub Btn_Click(sender As Object, e As EventArgs) Handles Btn.Click
            Dim list As New CheckedListBox With {.Dock = DockStyle.Fill, .CheckOnClick = True}
            Dim t = Texts()
            For i = 0 To t.Count - 1
                list.Items.Add(t(i), _checked(i))
            Next
            Dim f As New Form With {.FormBorderStyle = FormBorderStyle.None, .ShowInTaskbar = False, .StartPosition = FormStartPosition.Manual,
                .Location = PointToScreen(New Point(0, Height)), .Size = New Size(Math.Max(Width, DropDownList.Width), 220), .RightToLeft = RightToLeft}
            f.Controls.Add(list)
            Dim apply = Sub()
                            For i = 0 To t.Count - 1
                                _checked(i) = list.GetItemChecked(i)
                            Next
                            ShowText()
                        End Sub
            If DropDownButtonsVisible Then
                Dim ok As New Button With {.Text = ButtonOKText}, cancel As New Button With {.Text = ButtonCancelText}
                Dim bar As New FlowLayoutPanel With {.Dock = DockStyle.Bottom, .Height = ok.Height + 6}
                AddHandler ok.Click, Sub()
                                         apply()
                                         f.Close()
                                     End Sub
                AddHandler cancel.Click, Sub() f.Close()
                bar.Controls.AddRange({ok, cancel})
                f.Controls.Add(bar)
            Else
                AddHandler list.ItemCheck, Sub() BeginInvoke(apply)
            End If
            AddHandler f.Deactivate, Sub() f.Close()
            f.Show(FindForm())
        End Sub
    End Class

End Namespace
