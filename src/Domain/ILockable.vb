Namespace BrateNo.Domain
	''' <summary>
	''' Controls that can be locked and unlocked.
	''' </summary>
	Public Interface ILockable
		''' <summary>
		''' Returns the controls that should be locked when requested.
		''' </summary>
		''' <returns>List of controls to lock.</returns>
		Function ControlsToLock() As List(Of Control)

		''' <summary>
		''' Sets the state of the controls to Lock or Unlock.
		''' </summary>
		''' <param name="state">The state to apply.</param>
		Sub ChangeState(ByVal state As TypeDefinition.LockableState)
	End Interface
End Namespace
