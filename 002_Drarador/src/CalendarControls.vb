Imports System.ComponentModel

Imports System.Drawing
Imports System.Drawing.Design

Imports System.Windows.Forms

Imports System.Windows.Forms.Design

''' <summary>
''' Grid cell that stores DateTime values and shows them as yyyy/MM/dd, editing through
''' CalendarEditingControl.
''' </summary>
Public Class CalendarCell
    Inherits DataGridViewTextBoxCell

    Public Sub New()
        MyBase.New()
        Me.Style.Format = "yyyy/MM/dd"

    End Sub
    Public Overrides Sub InitializeEditingControl(ByVal rowIndex As Integer, ByVal initialFormattedValue As Object, ByVal dataGridViewCellStyle As System.Windows.Forms.DataGridViewCellStyle)
        ' Set the value of the editing control to the current cell value.
        Try
        MyBase.InitializeEditingControl(rowIndex, initialFormattedValue, dataGridViewCellStyle)

        ' The cast holds because EditType tells the grid to host a CalendarEditingControl.
        Dim ctl As CalendarEditingControl = _
            CType(DataGridView.EditingControl, CalendarEditingControl)

        ' CustomFormat takes effect only while Format is Custom.
        ctl.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        ctl.CustomFormat = "yyyy/MM/dd"
        ' An empty value starts the picker on today's date; a non-date value makes CDate throw,
        ' and the Catch then leaves the picker on its previous date.
        If Convert.ToString(Me.Value) = "" Then
            ctl.Value = DateTime.Now
        Else
            ctl.Value = CDate(Me.Value)
        End If

        Catch ex As Exception

        End Try
    End Sub

    Public Overrides ReadOnly Property EditType() As System.Type
        Get
            Style.Format = "yyyy/MM/dd"
            ' Return the type of the editing contol that CalendarCell uses.
            Return GetType(CalendarEditingControl)
        End Get
    End Property

    Public Overrides ReadOnly Property ValueType() As System.Type
        Get
            ' Return the type of the value that CalendarCell contains.
            Me.Style.Format = "yyyy/MM/dd"
            Return GetType(DateTime)
        End Get
    End Property

    ''' <summary>
    ''' Returned as yyyy/MM/dd text rather than as a DateTime.
    ''' </summary>
    Public Overrides ReadOnly Property DefaultNewRowValue() As Object
        Get
            ' Use the current date as the default value.
            Return Format(DateTime.Now, "yyyy/MM/dd")
        End Get
    End Property

End Class

''' <summary>
''' DateTimePicker hosted by the grid while a CalendarCell is being edited.
''' </summary>
Class CalendarEditingControl
    Inherits DateTimePicker
    Implements IDataGridViewEditingControl
    Private dataGridViewControl As DataGridView
    Private valueIsChanged As Boolean = False
    Private rowIndexNum As Integer
    Public Sub New()
        Me.Format = DateTimePickerFormat.Custom
        Me.CustomFormat = "yyyy/MM/dd"

    End Sub


    ' Implements the IDataGridViewEditingControl.EditingControlFormattedValue 
    ' property.
    Public Property EditingControlFormattedValue() As Object _
        Implements IDataGridViewEditingControl.EditingControlFormattedValue
        Get
            ' ToShortDateString follows the current culture, not yyyy/MM/dd, so the setter's
            ' DateTime.Parse reads it back only under the same culture.
            Return Me.Value.ToShortDateString()
        End Get
        Set(ByVal value As Object)
            ' Non-string values are ignored, and a string DateTime.Parse cannot read throws
            ' FormatException.
            If TypeOf value Is String Then Me.Value = DateTime.Parse(CStr(value))

        End Set
    End Property

    ' Implements the 
    ' IDataGridViewEditingControl.GetEditingControlFormattedValue method.
    Public Function GetEditingControlFormattedValue(ByVal context As  _
        DataGridViewDataErrorContexts) As Object _
        Implements IDataGridViewEditingControl.GetEditingControlFormattedValue

        Return Me.Value.ToShortDateString()
    End Function

    ' Implements the 
    ' IDataGridViewEditingControl.ApplyCellStyleToEditingControl method.
    Public Sub ApplyCellStyleToEditingControl(ByVal dataGridViewCellStyle As  _
        DataGridViewCellStyle) _
        Implements IDataGridViewEditingControl.ApplyCellStyleToEditingControl
        ' Only the font and the calendar colours follow the cell style.
        Me.Font = dataGridViewCellStyle.Font
        Me.CalendarForeColor = dataGridViewCellStyle.ForeColor
        Me.CalendarMonthBackground = dataGridViewCellStyle.BackColor
    End Sub

    ' Implements the IDataGridViewEditingControl.EditingControlRowIndex 
    ' property.
    Public Property EditingControlRowIndex() As Integer _
        Implements IDataGridViewEditingControl.EditingControlRowIndex
        Get
            Return rowIndexNum
        End Get
        Set(ByVal value As Integer)
            rowIndexNum = value
        End Set
    End Property

    ' Implements the IDataGridViewEditingControl.EditingControlWantsInputKey 
    ' method.
    Public Function EditingControlWantsInputKey(ByVal key As Keys, _
        ByVal dataGridViewWantsInputKey As Boolean) As Boolean _
        Implements IDataGridViewEditingControl.EditingControlWantsInputKey

        ' Let the DateTimePicker handle the keys listed.
        Select Case key And Keys.KeyCode
            ' Masking with KeyCode drops modifiers, so Shift or Ctrl with these keys also stays in
            ' the picker; every other key, such as Tab or Enter, goes to the grid.
            Case Keys.Left, Keys.Up, Keys.Down, Keys.Right, _
                Keys.Home, Keys.End, Keys.PageDown, Keys.PageUp

                Return True
            Case Else
                Return False
        End Select
    End Function

    ' Implements the IDataGridViewEditingControl.PrepareEditingControlForEdit 
    ' method.
    Public Sub PrepareEditingControlForEdit(ByVal selectAll As Boolean) _
        Implements IDataGridViewEditingControl.PrepareEditingControlForEdit

        ' No preparation needs to be done.
    End Sub

    ' Implements the IDataGridViewEditingControl 
    ' .RepositionEditingControlOnValueChange property.
    Public ReadOnly Property RepositionEditingControlOnValueChange() _
        As Boolean Implements  _
            IDataGridViewEditingControl.RepositionEditingControlOnValueChange
        Get
            ' False keeps the grid from re-laying out the control when the date changes.
            Return False
        End Get
    End Property

    ' Implements the IDataGridViewEditingControl.EditingControlDataGridView 
    ' property.
    Public Property EditingControlDataGridView() As DataGridView _
        Implements IDataGridViewEditingControl.EditingControlDataGridView
        Get
            Return dataGridViewControl
        End Get
        Set(ByVal value As DataGridView)
            dataGridViewControl = value
        End Set
    End Property

    ' Implements the IDataGridViewEditingControl.EditingControlValueChanged 
    ' property.
    Public Property EditingControlValueChanged() As Boolean _
        Implements IDataGridViewEditingControl.EditingControlValueChanged
        Get
            Return valueIsChanged
        End Get
        Set(ByVal value As Boolean)
            valueIsChanged = value
        End Set
    End Property

    ' Implements the IDataGridViewEditingControl.EditingPanelCursor property.
    Public ReadOnly Property EditingPanelCursor() As Cursor _
        Implements IDataGridViewEditingControl.EditingPanelCursor
        Get
            Return MyBase.Cursor
        End Get
    End Property

    Protected Overloads Overrides Sub OnValueChanged(ByVal eventargs As _
        EventArgs)

        ' Notify the DataGridView that the contents of the cell have changed.
        valueIsChanged = True
        ' The changed flag is set first, and this notification makes the grid treat the cell as
        ' edited so the value is committed.
        Me.EditingControlDataGridView.NotifyCurrentCellDirty(True)
        MyBase.OnValueChanged(eventargs)

    End Sub

End Class
