''' <summary>
''' The window of the stock queries frmCheckKc and frmCheckSelfKc: the toolbar, the tree of what is
''' queried (its root named by each query), the date and the grid.
''' </summary>
Public Class frmKcBase
End Class
