Namespace My

    Partial Friend Class MyApplication
        ''' <summary>
        ''' GDI+ text drawing for every form: Mono's TextRenderer draws only the first line of
        ''' multi-line text such as frmMain's to-do list.
        ''' </summary>
        Protected Overrides Function OnInitialize(ByVal commandLineArgs As System.Collections.ObjectModel.ReadOnlyCollection(Of String)) As Boolean
            Dim bInitialized As Boolean = MyBase.OnInitialize(commandLineArgs)
            System.Windows.Forms.Application.SetCompatibleTextRenderingDefault(True)
            Return bInitialized
        End Function
    End Class
End Namespace
