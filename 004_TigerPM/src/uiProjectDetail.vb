' Presents one project's details as typed properties that read from and write straight into the
' form's editor controls, plus a pass-through to a project collection. There are no backing
' fields, so the controls are the only store and each read converts their current contents.
#Region "Imports statements"

Imports System
Imports TigerPM.Data
Imports PrivaRoSystem
Imports DevExpress.Utils
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports AlneLio.Rebrander.SoftwareBrander

#End Region

Public Class uiProjectDetail

#Region "Properties"

    ''' <summary>
    ''' The setter replaces the reference held in ProjectCollection1 rather than copying items into
    ''' it.
    ''' </summary>
    Public Property Projects() As TigerPM.Data.CollectionClasses.ProjectCollection
        Get
            Return Me.ProjectCollection1
        End Get
        Set(ByVal value As TigerPM.Data.CollectionClasses.ProjectCollection)
            Me.ProjectCollection1 = value
        End Set
    End Property


    Public Property ProjectName() As String
        Get
            Return Me.txtProjectName.Text
        End Get
        Set(ByVal value As String)
            Me.txtProjectName.Text = value
        End Set
    End Property

    Public Property StartDate() As DateTime
        Get
            ' A value in the editor that cannot become a date raises a conversion exception here,
            ' and EndDate and ProjectBudget convert their editors the same way.
            Return CDate(Me.txtStartDate.EditValue)
        End Get
        Set(ByVal value As DateTime)
            Me.txtStartDate.EditValue = value
        End Set
    End Property

    Public Property EndDate() As DateTime
        Get
            Return CDate(Me.txtEndDate.EditValue)
        End Get
        Set(ByVal value As DateTime)
            Me.txtEndDate.EditValue = value
        End Set
    End Property

    Public Property ProjectBudget() As Decimal
        Get
            Return CDec(Me.txtProjectBudget.EditValue)
        End Get
        Set(ByVal value As Decimal)
            Me.txtProjectBudget.EditValue = value
        End Set
    End Property

    Public Property ProjectStatus() As Integer
        Get
            ' This is the list position, not a stored code: 0 is the first item and -1 means
            ' nothing is selected.
            Return Me.txtProjectStatus.SelectedIndex
        End Get
        Set(ByVal value As Integer)
            Me.txtProjectStatus.SelectedIndex = value
        End Set
    End Property

#End Region

End Class
