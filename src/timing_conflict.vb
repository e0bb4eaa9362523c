''' <summary>
''' Pairs a form control with a message and a time difference.
''' </summary>
Public Structure timing_conflict
    Public form_control As System.Windows.Forms.Control
    Public message As String
    Public time_difference As Integer
End Structure
