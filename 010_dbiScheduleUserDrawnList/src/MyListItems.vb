Imports Dbi.WinControl

Namespace MyListItems
    ''' <summary>
    ''' A hot region painted inside a parent row: its rectangle, what kind of region it is and the
    ''' row it belongs to. NodeClick, BeforeNodeSelect and BeforeCellEdit look the regions up.
    ''' </summary>
    Public Class CMyListItems
        Private ReadOnly m_rect As Rectangle

        Public Sub New(ByVal rect As Rectangle, ByVal type As Form1.enumItemType, ByVal node As dbiNodeItem)
            m_rect = rect
            Me.Type = type
            Me.NodeItem = node
        End Sub

        Public ReadOnly Property Type As Form1.enumItemType
        Public ReadOnly Property NodeItem As dbiNodeItem

        Public ReadOnly Property Width As Integer
            Get
                Return m_rect.Width
            End Get
        End Property

        Public Function PtInItem(ByVal pt As Point) As Boolean
            Return m_rect.Contains(pt)
        End Function
    End Class
End Namespace
