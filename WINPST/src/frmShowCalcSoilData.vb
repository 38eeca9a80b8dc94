''' <summary>
''' Has no control box, so only calling code can close it.
''' </summary>
Public Class frmShowCalcSoilData

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

End Class
