''' <summary>
''' An empty class declaration with no fields, methods or other members.
''' </summary>
Public Class clsdataImportExportt

End Class
