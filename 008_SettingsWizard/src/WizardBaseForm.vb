''' <summary>
''' The form the wizard's windows derive from.
''' </summary>
Public Class WizardBaseForm
    Inherits System.Windows.Forms.Form
End Class
