' Replaces PPControls.cLookupTable from the maker's own control library (not available): WORKING
' REPLACEMENT. The program only imports the type (fSettings.PathsLicenceAndSave.vb: Imports PPControls.cLookupTable) and
' uses none of its members, so the class is declared for that import and has no members: anything
' more would be guessed, not worked out from a caller.
Namespace PPControls

    Public Class cLookupTable
    End Class

End Namespace
