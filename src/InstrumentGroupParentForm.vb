' Form contract to reload instrument groups and refresh its enabled state.
Namespace BrateNo
Public Interface InstrumentGroupParentForm
    Sub LoadInstrumentGroups()
    Sub UpdateEnabledState()
End Interface
End Namespace
