''' <summary>
''' Shown at start while the data file holds no tester. OK goes on to the main window, Cancel ends
''' the program.
''' </summary>
Public Class firstUseFrm

End Class
