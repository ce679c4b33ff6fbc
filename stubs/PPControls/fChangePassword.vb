' Replaces PPControls.fChangePassword from the maker's own control library (not available): WORKING
' REPLACEMENT. The program only imports the type (fSettings.PathsLicenceAndSave.vb: Imports PPControls.fChangePassword) and
' calls none of its members, so the form is declared for that import and has no members.
Namespace PPControls

    Public Class fChangePassword
        Inherits System.Windows.Forms.Form
    End Class

End Namespace
