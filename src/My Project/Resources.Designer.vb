Namespace My.Resources

    ''' <summary>
    ''' The project's images and sounds, read from Resources.resx; the files under Resources are blank
    ''' placeholders (plain pictures, silent sounds).
    ''' </summary>
    <Global.Microsoft.VisualBasic.HideModuleName()> _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If resourceMan Is Nothing Then
                    resourceMan = New Global.System.Resources.ResourceManager("GoalProSoccer.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property cards() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("cards"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property stats() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("stats"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property truesplash() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("truesplash"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property zonem() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("zonem"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property zoneblank() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("zoneblank"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property zonehgoal() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("zonehgoal"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property zonevgoal() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("zonevgoal"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property zonehgoalie() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("zonehgoalie"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property zonevgoalie() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("zonevgoalie"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property zonehc1() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("zonehc1"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property zonehc2() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("zonehc2"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property zonevc1() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("zonevc1"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property zonevc2() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("zonevc2"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property zonehpk() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("zonehpk"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property zone1() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("zone1"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property zone2() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("zone2"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property zone3() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("zone3"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property zone4() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("zone4"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property zone5() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("zone5"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property zone6() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("zone6"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property zone7() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("zone7"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property zone8() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("zone8"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property shortwhistle() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("shortwhistle")
            End Get
        End Property

        Friend ReadOnly Property longwhistle() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("longwhistle")
            End Get
        End Property

        Friend ReadOnly Property doublewhistle() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("doublewhistle")
            End Get
        End Property

        Friend ReadOnly Property horn() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("horn")
            End Get
        End Property

        Friend ReadOnly Property homegoal() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("homegoal")
            End Get
        End Property

        Friend ReadOnly Property roadgoal() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("roadgoal")
            End Get
        End Property

        Friend ReadOnly Property homePKgoal() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("homePKgoal")
            End Get
        End Property

        Friend ReadOnly Property roadPKgoal() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("roadPKgoal")
            End Get
        End Property
    End Module
End Namespace
