Partial Public Class ChgHillPara

    ''' <summary>
    ''' Controls such as lblLand and lblSoil exist only after InitializeComponent returns.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

End Class
