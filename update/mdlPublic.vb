''' <summary>
''' Shared progress text written by worker threads and read by the form timer.
''' </summary>
Module mdlPublic
  Public pub_tmpValue As String = ""
End Module
