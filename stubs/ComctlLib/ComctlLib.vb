' Stand-in for the ComctlLib ActiveX controls (Windows only): AxListView over a WinForms ListView,
' AxImageList over a WinForms ImageList, and the ListItem and ColumnHeader objects the program uses.
Namespace ComctlLib
    Public Class ColumnHeader
        Friend ReadOnly Header As New System.Windows.Forms.ColumnHeader
        Public Property Width As Integer
            Get
                Return Header.Width
            End Get
            Set(ByVal value As Integer)
                Header.Width = value
            End Set
        End Property
    End Class

    Public Class ListItem
        Friend ReadOnly Item As New ListViewItem

        Public Property Text As String
            Get
                Return Item.Text
            End Get
            Set(ByVal value As String)
                Item.Text = value
            End Set
        End Property

        ''' <summary>The text of sub-item Index (1 is the column after the item's own text).</summary>
        Public Property SubItems(ByVal Index As Integer) As String
            Get
                Return If(Index < Item.SubItems.Count, Item.SubItems(Index).Text, "")
            End Get
            Set(ByVal value As String)
                While Item.SubItems.Count <= Index
                    Item.SubItems.Add("")
                End While
                Item.SubItems(Index).Text = value
                ' The columns the ActiveX state defined: one a sub-item, so that it shows.
                While Item.ListView IsNot Nothing AndAlso Item.ListView.Columns.Count <= Index
                    Item.ListView.Columns.Add("", 200)
                End While
                ' Each column as wide as its longest text, as the control's auto-size gives it.
                If Item.ListView IsNot Nothing Then Item.ListView.AutoResizeColumns(ColumnHeaderAutoResizeStyle.ColumnContent)
            End Set
        End Property
    End Class

    Public Class ColumnHeaders
        Private ReadOnly m_view As ListView
        Friend Sub New(ByVal View As ListView)
            m_view = View
        End Sub
        Public Function Add() As ColumnHeader
            Dim h As New ColumnHeader
            m_view.Columns.Add(h.Header)
            Return h
        End Function
    End Class

    Public Class ListItems
        Private ReadOnly m_view As ListView
        Friend Sub New(ByVal View As ListView)
            m_view = View
        End Sub
        Public Function Add() As ListItem
            Dim i As New ListItem
            m_view.Items.Add(i.Item)
            Return i
        End Function
    End Class
End Namespace

Namespace AxComctlLib
    Public Class AxListView
        Inherits ListView
        Implements System.ComponentModel.ISupportInitialize

        Public ReadOnly ColumnHeaders As ComctlLib.ColumnHeaders
        Public ReadOnly ListItems As ComctlLib.ListItems

        Public Sub New()
            View = System.Windows.Forms.View.Details
            HeaderStyle = ColumnHeaderStyle.None
            ColumnHeaders = New ComctlLib.ColumnHeaders(Me)
            ListItems = New ComctlLib.ListItems(Me)
        End Sub

        ''' <summary>The ActiveX state the designer hands over; the stand-in keeps no state in it.</summary>
        Public Property OcxState As AxHost.State

        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class AxImageList
        Inherits Control
        Implements System.ComponentModel.ISupportInitialize

        Private ReadOnly m_list As New ImageList

        Public Sub New()
            Visible = False
        End Sub

        ''' <summary>The ActiveX state that held the images; the stand-in keeps no state in it.</summary>
        Public Property OcxState As AxHost.State

        ''' <summary>Image Index (1-based); images the state did not give are blank placeholders.</summary>
        Public ReadOnly Property ListImages(ByVal Index As Integer) As Image
            Get
                While m_list.Images.Count < Index
                    m_list.Images.Add(New Bitmap(16, 16))
                End While
                Return m_list.Images(Index - 1)
            End Get
        End Property

        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
        End Sub
    End Class
End Namespace
