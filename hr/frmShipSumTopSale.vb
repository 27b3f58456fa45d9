''' <summary>
''' Declares an empty form class with no fields, methods or handlers.
''' </summary>
Public Class frmShipSumTopSale

End Class
