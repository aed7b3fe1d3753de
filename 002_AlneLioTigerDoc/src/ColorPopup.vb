Imports DevExpress.XtraBars

''' <summary>
''' A plain colour chooser inside a popup container: a swatch for each web colour and a button for
''' any other colour. The colour picked is kept in ResultColor and the popup closes.
''' </summary>
Public Class ColorPopup

    ''' <summary>
    ''' Holds the pick until the caller reads ResultColor; Black when nothing has been chosen yet.
    ''' </summary>
    Private m_Container As PopupControlContainer
    Private m_Owner As Form
    Private m_ResultColor As Color = Color.Black

    Public Sub New(ByVal container As PopupControlContainer, ByVal owner As Form)
        m_Container = container
        m_Owner = owner
        ' index counts only the swatches actually placed, so skipping Transparent leaves no gap in
        ' the grid.
        Dim index As Integer = 0
        For Each color As Color In DevExpress.XtraEditors.Popup.ColorListBoxViewInfo.WebColors
            If color.Equals(Drawing.Color.Transparent) Then
                Continue For
            End If
            Dim swatch As New Button()
            swatch.FlatStyle = FlatStyle.Flat
            swatch.BackColor = color
            swatch.Tag = color
            ' The grid has 14 swatches per row: 16-pixel squares on an 18-pixel pitch inside a
            ' 4-pixel margin. For example, index 14 lands at (4, 22), the first cell of row two.
            swatch.SetBounds(4 + (index Mod 14) * 18, 4 + (index \ 14) * 18, 16, 16)
            AddHandler swatch.Click, AddressOf Swatch_Click
            container.Controls.Add(swatch)
            index += 1
        Next
        Dim more As New Button()
        more.Text = "More Colors..."
        ' (index + 13) \ 14 is the row count rounded up. With 15 swatches that gives 2 rows, so
        ' the button sits at y = 8 + 36 = 44, below the grid, and is 250 wide across all 14
        ' columns.
        more.SetBounds(4, 8 + ((index + 13) \ 14) * 18, 14 * 18 - 2, 23)
        AddHandler more.Click, AddressOf More_Click
        container.Controls.Add(more)
        container.Size = New Size(14 * 18 + 6, more.Bottom + 4)
    End Sub

    Public Property ResultColor() As Color
        Get
            Return m_ResultColor
        End Get
        Set(ByVal value As Color)
            m_ResultColor = value
        End Set
    End Property

    Private Sub Swatch_Click(ByVal sender As Object, ByVal e As EventArgs)
        m_ResultColor = CType(CType(sender, Button).Tag, Color)
        m_Container.HidePopup()
    End Sub

    Private Sub More_Click(ByVal sender As Object, ByVal e As EventArgs)
        ' The popup is hidden before the modal dialog opens. The dialog starts from the current
        ' result, and Cancel leaves ResultColor as it was.
        m_Container.HidePopup()
        Using dlg As New ColorDialog()
            dlg.Color = m_ResultColor
            If dlg.ShowDialog(m_Owner) = DialogResult.OK Then
                m_ResultColor = dlg.Color
            End If
        End Using
    End Sub

End Class
