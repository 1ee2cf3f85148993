''' <summary>
''' Delegate types for parameterless update callbacks and one taking a string.
''' </summary>
Friend Delegate Sub ChangeListbox2()
Friend Delegate Sub ChangeProgressBar()
Friend Delegate Sub ChangeTextsSafe(ByVal mit As String)
