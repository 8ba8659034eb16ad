Namespace BrateNo.Domain.TypeDefinition
	''' <summary>
	''' Specifies the different lock states that can be used when locking and unlocking Controls.
	''' </summary>
	Public Enum LockableState
		''' <summary>
		''' Specifies a locked state.  Lock method will be called.
		''' </summary>
		Locked = 1

		''' <summary>
		''' Specifies an unlock state.  Unlock method will be called.
		''' </summary>
		Unlocked = 2
	End Enum
End Namespace
