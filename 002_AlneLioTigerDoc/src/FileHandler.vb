Imports System.IO
Imports TXTextControl

''' <summary>
''' Opens, saves and deletes the document file of a text control, and exports the document as PDF.
''' </summary>
Public Class FileHandler

    Private Const FileFilter As String = "Rich Text Format (*.rtf)|*.rtf|Text Files (*.txt)|*.txt"

    Private WithEvents m_TextControl As TXTextControl.TextControl
    Private m_DocumentFileName As String = ""
    Private m_DocumentDirty As Boolean
    Private m_PdfFileName As String = ""

    Public Property TextControl() As TXTextControl.TextControl
        Get
            Return m_TextControl
        End Get
        Set(ByVal value As TXTextControl.TextControl)
            m_TextControl = value
        End Set
    End Property

    ''' <summary>
    ''' The full path of the document file; empty until the document is opened or saved.
    ''' </summary>
    Public Property DocumentFileName() As String
        Get
            Return m_DocumentFileName
        End Get
        Set(ByVal value As String)
            m_DocumentFileName = value
        End Set
    End Property

    ''' <summary>
    ''' The file name without its folder, for the window caption.
    ''' </summary>
    Public ReadOnly Property DocumentName() As String
        Get
            Return Path.GetFileName(m_DocumentFileName)
        End Get
    End Property

    ''' <summary>
    ''' True when the text has changed since it was last opened or saved.
    ''' </summary>
    Public ReadOnly Property DocumentDirty() As Boolean
        Get
            Return m_DocumentDirty
        End Get
    End Property

    ''' <summary>
    ''' The file that SavePDF writes; dlgPdfOptions sets it.
    ''' </summary>
    Public Property PdfFileName() As String
        Get
            Return m_PdfFileName
        End Get
        Set(ByVal value As String)
            m_PdfFileName = value
        End Set
    End Property

    Private Sub m_TextControl_Changed(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_TextControl.Changed
        m_DocumentDirty = True
    End Sub

    ''' <summary>
    ''' Files ending in .txt are plain text; all others are RTF.
    ''' </summary>
    Private Shared Function GetStreamType(ByVal fileName As String) As StreamType
        If Path.GetExtension(fileName).ToLower() = ".txt" Then
            Return StreamType.PlainText
        End If
        Return StreamType.RichTextFormat
    End Function

    Public Sub FileOpen()
        Using dlg As New OpenFileDialog()
            dlg.Filter = FileFilter
            If dlg.ShowDialog() = DialogResult.OK Then
                m_TextControl.Load(dlg.FileName, GetStreamType(dlg.FileName))
                m_DocumentFileName = dlg.FileName
                m_DocumentDirty = False
            End If
        End Using
    End Sub

    ''' <summary>
    ''' Saves to the document file, or asks for one first when there is none.
    ''' </summary>
    Public Sub FileSave()
        If m_DocumentFileName = "" Then
            FileSaveAs()
            Return
        End If
        m_TextControl.Save(m_DocumentFileName, GetStreamType(m_DocumentFileName))
        m_DocumentDirty = False
    End Sub

    Public Sub FileSaveAs()
        Using dlg As New SaveFileDialog()
            dlg.Filter = FileFilter
            dlg.FileName = m_DocumentFileName
            If dlg.ShowDialog() = DialogResult.OK Then
                m_DocumentFileName = dlg.FileName
                FileSave()
            End If
        End Using
    End Sub

    ''' <summary>
    ''' Deletes the document file; the document then has no file.
    ''' </summary>
    Public Sub Delete()
        File.Delete(m_DocumentFileName)
        m_DocumentFileName = ""
    End Sub

    Public Sub SavePDF()
        m_TextControl.Save(m_PdfFileName, StreamType.AdobePDF)
    End Sub

End Class
