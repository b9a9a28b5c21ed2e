' Set Outing Data: the Logger Setup form on its Outing Data tab alone. Loading, the name, length
' and mask checks, and OK (SetupData into ECU.Cal through CloseSetupFile) are frmLogTable's.
Partial Friend Class frmTrackData
	Inherits frmLogTable
End Class
