Namespace MyShop
Public Class MyShopColumn
    Inherits DataGridViewColumn

    Public Sub New()
        ' The template cell is cloned for every new row, so each cell in this column is a
        ' MyShopCell.
        MyBase.New(New MyShopCell)
    End Sub

    Public Overrides Property CellTemplate() As System.Windows.Forms.DataGridViewCell
        Get
            Return MyBase.CellTemplate
        End Get
        Set(ByVal value As System.Windows.Forms.DataGridViewCell)
            MyBase.CellTemplate = value
        End Set
    End Property

End Class

Public Class MyShopCell
    Inherits DataGridViewTextBoxCell

    Public Overrides ReadOnly Property EditType() As System.Type
        Get
            ' When a cell enters edit mode, the grid uses a control of this type.
            Return GetType(MyShopComboControl)
        End Get
    End Property

    Public Overrides Sub InitializeEditingControl(ByVal rowIndex As Integer, ByVal initialFormattedValue As Object, ByVal dataGridViewCellStyle As System.Windows.Forms.DataGridViewCellStyle)
        ' The grid has already created EditingControl by then. A Nothing value shows as empty
        ' text, while DBNull.Value makes CStr throw InvalidCastException. The base call is made
        ' on .NET only: under Mono the text box cell's base call puts its own text box in the
        ' grid's place, and Mono's grid attaches the control itself.
        If Type.GetType("Mono.Runtime") Is Nothing Then MyBase.InitializeEditingControl(rowIndex, initialFormattedValue, dataGridViewCellStyle)
        Dim box As MyShopComboControl = CType(DataGridView.EditingControl, MyShopComboControl)
        ' Mono's grid hands itself to the control only after this call, and the text's change needs it.
        box.EditingControlDataGridView = DataGridView
        box.Text = CStr(Value)
    End Sub

End Class

''' <summary>
''' Компонент, реализующий в отличии от стандартного ComboBox
''' в DataGridView минимальное автозаполнение цифр (от 1 до 20)
''' и добавление новой цифры с заполнением таблицы этим значением
''' 
''' http://www.vbforums.com/showthread.php?t=217601
''' </summary>
Public Class MyShopComboControl
    Inherits ComboBox
    Implements IDataGridViewEditingControl

    ' Variables to store the values of the Interface properties.
    Private m_DataCtl As DataGridView
    Private m_row As Integer
    Private m_changed As Boolean

    ' Applies the cell style of the grid to the editing control.
    'IDataGridViewEditingControl Interface implementation
    Public Sub ApplyCellStyleToEditingControl(ByVal dataGridViewCellStyle As DataGridViewCellStyle) Implements IDataGridViewEditingControl.ApplyCellStyleToEditingControl
        With dataGridViewCellStyle
            Me.Font = .Font
            Me.ForeColor = .ForeColor
            Me.BackColor = .BackColor
        End With
    End Sub

    ' Gets the cursor used to display the editing control 
    ' when the pointer is over the editing panel.
    '
    ' This property is read-only.
    ' IDataGridViewEditingControl Interface implementation
    Public ReadOnly Property EditingPanelCursor() As Cursor Implements IDataGridViewEditingControl.EditingPanelCursor
        Get
            Return Cursors.Cross
        End Get
    End Property

    ' Property implementation of the EditingControlDataGridView. 
    ' Gets or sets the dataGridView that contains the editing control.
    'IDataGridViewEditingControl Interface implementation
    Public Property EditingControlDataGridView() As DataGridView Implements IDataGridViewEditingControl.EditingControlDataGridView
        Get
            Return m_DataCtl
        End Get
        Set(ByVal value As DataGridView)
            m_DataCtl = value
        End Set
    End Property

    ' Property implementation of EditingControlFormattedValue. 
    ' Gets or sets the formatted version of the cell contents.
    'IDataGridViewEditingControl Interface implementation
    Public Property EditingControlFormattedValue() As Object Implements IDataGridViewEditingControl.EditingControlFormattedValue
        Get
            ' The committed value is always the text as a String, even when an Integer list item
            ' was picked.
            Return Text
        End Get
        Set(ByVal value As Object)
            Text = CType(value, String)
        End Set
    End Property

    ' Implements the GetEditingControlFormattedValue method of the 
    ' IDataGridView interface, which returns the formatted version 
    ' of the cell contents. When DataGridView call this method 
    ' the Text property is returned
    'IDataGridViewEditingControl Interface implementation
    Public Function GetEditingControlFormattedValue(ByVal context As DataGridViewDataErrorContexts) As Object Implements IDataGridViewEditingControl.GetEditingControlFormattedValue
        ' The context is ignored, so the same text serves for display, parsing and commit.
        Return Text
    End Function

    ' Property implementation of EditingControlRowIndex. 
    ' Gets or sets the index of the row that contains the editing control.
    'IDataGridViewEditingControl Interface implementation
    Public Property EditingControlRowIndex() As Integer Implements IDataGridViewEditingControl.EditingControlRowIndex
        Get
            Return m_row
        End Get
        Set(ByVal value As Integer)
            m_row = value
        End Set
    End Property

    ' Property implementation of EditingControlValueChanged.
    ' Gets or sets a value indicating whether the value of the editing control has changed.
    'IDataGridViewEditingControl Interface implementation
    Public Property EditingControlValueChanged() As Boolean Implements IDataGridViewEditingControl.EditingControlValueChanged
        Get
            Return m_changed
        End Get
        Set(ByVal value As Boolean)
            m_changed = value
        End Set
    End Property


    ' Implements the EditingControlWantsInputKey method of the 
    ' IDataGridViewEditingControl interface. 
    ' Determines whether the editing control wants 
    ' a particular key or not.
    'IDataGridViewEditingControl Interface implementation
    Public Function EditingControlWantsInputKey(ByVal keyData As Keys, ByVal dataGridViewWantsInputKey As Boolean) As Boolean Implements IDataGridViewEditingControl.EditingControlWantsInputKey
        ' Returning False leaves the keys the grid wants, such as arrows, Tab and Enter, to the
        ' grid, so they move between cells rather than through the list. Typed characters still
        ' reach the box.
        Return False
    End Function


    ' Implements the PrepareEditingControlForEdit method of the 
    ' IDataGridViewEditingControl interface.
    'IDataGridViewEditingControl Interface implementation
    Public Sub PrepareEditingControlForEdit(ByVal selectAll As Boolean) Implements IDataGridViewEditingControl.PrepareEditingControlForEdit
        ' No preparation is needed in this implementation
    End Sub

    ' Property implementation of RepositionEditingControlOnValueChange.
    'IDataGridViewEditingControl Interface implementation
    Public ReadOnly Property RepositionEditingControlOnValueChange() As Boolean Implements IDataGridViewEditingControl.RepositionEditingControlOnValueChange
        Get
            ' The cell keeps its size and position while the text changes.
            Return False
        End Get
    End Property

    ' Assign the changed property to true when the text in the Textbox is modified. (First Override the TextChanged Event)
    Protected Overrides Sub OnTextChanged(ByVal e As EventArgs)
        ' Notify the DataGridView that the contents of the cell
        ' have changed.
        m_changed = True
        ' Marking the cell dirty makes the grid treat the typed text as a pending edit, which it
        ' commits when editing ends.
        Me.EditingControlDataGridView.NotifyCurrentCellDirty(True)
        MyBase.OnTextChanged(e)
    End Sub

    Protected Overrides Sub OnKeyPress(ByVal e As KeyPressEventArgs)
        ' Only Backspace (8) and the digits '0'–'9' (48–57) get through. Any other character is
        ' marked handled and never reaches the text.
        If (Asc(e.KeyChar) <> 8) Then
            If (Asc(e.KeyChar) < 48 Or _
              Asc(e.KeyChar) > 57) Then
                e.Handled = True
                Exit Sub
            End If
        End If
    End Sub

    Public Sub New()
        ' Suggestions come from the list items, which start as the numbers 1 to 20.
        Me.AutoCompleteMode = AutoCompleteMode.Suggest
        Me.AutoCompleteSource = AutoCompleteSource.ListItems
        ' The list is left unsorted so the items stay in numeric order. Sorting compares text and
        ' would put 10 before 2.
        Me.Sorted = False

        For j As Integer = 1 To 20
            ' These items are Integers, while entries added on validation are Strings.
            MyBase.Items.Add(j)
        Next
    End Sub

    ' When User Finishes Editing We Check Their Entry Here.
    Protected Overrides Sub OnValidated(ByVal e As System.EventArgs)
        ' A number typed, not picked from the list and not in it yet, is appended to it, so it is
        ' offered in later suggestions.
        If MyBase.SelectedIndex = -1 AndAlso MyBase.Text <> "" AndAlso MyBase.FindStringExact(MyBase.Text) = -1 Then
            MyBase.Items.Add(MyBase.Text)
        End If
        MyBase.OnValidated(e)
    End Sub
End Class
End Namespace
