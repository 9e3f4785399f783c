Namespace My.Resources

    ''' <summary>
    ''' The status images of FormDone, embedded from Resources\*.png (blank placeholders: the
    ''' original art is missing).
    ''' </summary>
    Friend Module Resources

        Private Function GetImage(ByVal name As String) As Global.System.Drawing.Bitmap
            Return New Global.System.Drawing.Bitmap(GetType(Resources).Assembly.GetManifestResourceStream(name))
        End Function

        Friend ReadOnly Property ok() As Global.System.Drawing.Bitmap
            Get
                Return GetImage("ok.png")
            End Get
        End Property

        Friend ReadOnly Property notok() As Global.System.Drawing.Bitmap
            Get
                Return GetImage("notok.png")
            End Get
        End Property
    End Module
End Namespace
