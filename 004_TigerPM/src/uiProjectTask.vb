' Exposes the task's name, dates, price, type and status as typed properties that read from and
' write straight to this class's editor controls, so the controls themselves hold the values and
' no separate copy is kept.
Imports DevExpress.XtraEditors
Public Class uiProjectTask
    Public Property TaskName() As String
        Get
            Return txtTaskName.Text
        End Get
        Set(ByVal value As String)
            txtTaskName.Text = value
        End Set
    End Property

    ''' <summary>
    ''' The editor's EditValue is converted implicitly to Date when read; the same conversion
    ''' applies to the end date and to the price as Decimal.
    ''' </summary>
    Public Property TaskStartDate() As Date
        Get
            Return txtStartDate.EditValue
        End Get
        Set(ByVal value As Date)
            txtStartDate.EditValue = value
        End Set
    End Property
    Public Property TaskEndDate() As Date
        Get
            Return txtEndDate.EditValue
        End Get
        Set(ByVal value As Date)
            txtEndDate.EditValue = value
        End Set
    End Property
    Public Property TaskPrice() As Decimal
        Get
            Return txtTaskPrice.EditValue
        End Get
        Set(ByVal value As Decimal)
            txtTaskPrice.EditValue = value
        End Set
    End Property
    ''' <summary>
    ''' The type is a position in the editor's item list rather than a stored code, so reordering
    ''' the list items changes what each number means.
    ''' </summary>
    Public Property TaskType() As Integer
        Get
            Return txtTaskType.SelectedIndex
        End Get
        Set(ByVal value As Integer)
            txtTaskType.SelectedIndex = value
        End Set
    End Property
    ''' <summary>
    ''' Status follows the same index mapping as TaskType.
    ''' </summary>
    Public Property TaskStatus() As Integer
        Get
            Return txtTaskStatus.SelectedIndex
        End Get
        Set(ByVal value As Integer)
            txtTaskStatus.SelectedIndex = value
        End Set
    End Property
End Class
