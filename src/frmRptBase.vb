''' <summary>
''' The window of the period reports frmReport, frmRptDtl and frmRptSaleCost: the toolbar (list,
''' layout, print, Excel, exit), the tree that chooses what is reported, the period and the grid.
''' </summary>
Public Class frmRptBase
End Class
