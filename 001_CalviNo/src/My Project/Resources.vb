Namespace My.Resources
    ''' <summary>
    ''' The toolbar images the designers name. The pictures did not come with the checkout, so
    ''' each is a blank 16x16 placeholder.
    ''' </summary>
    Friend Module Resources
        ''' <summary>
        ''' Creates a new 16x16 bitmap on every call, so each property read below hands the caller
        ''' its own Bitmap, which the caller then holds and may dispose.
        ''' </summary>
        Private Function AnhTrong() As System.Drawing.Bitmap
            Return New System.Drawing.Bitmap(16, 16)
        End Function

        ''' <summary>
        ''' Every property in this module returns AnhTrong's image, so all of them give bitmaps of
        ''' the same size and look; reading one twice gives two separate objects.
        ''' </summary>
        Friend ReadOnly Property Add() As System.Drawing.Bitmap
            Get
                Return AnhTrong()
            End Get
        End Property

        Friend ReadOnly Property Cancel() As System.Drawing.Bitmap
            Get
                Return AnhTrong()
            End Get
        End Property

        Friend ReadOnly Property ChuongTrinhDaoTao() As System.Drawing.Bitmap
            Get
                Return AnhTrong()
            End Get
        End Property

        Friend ReadOnly Property ChuyenLop() As System.Drawing.Bitmap
            Get
                Return AnhTrong()
            End Get
        End Property

        ''' <summary>
        ''' Reached as My.Resources.Close, which returns an image.
        ''' </summary>
        Friend ReadOnly Property Close() As System.Drawing.Bitmap
            Get
                Return AnhTrong()
            End Get
        End Property

        Friend ReadOnly Property DangNhap() As System.Drawing.Bitmap
            Get
                Return AnhTrong()
            End Get
        End Property

        Friend ReadOnly Property Delete() As System.Drawing.Bitmap
            Get
                Return AnhTrong()
            End Get
        End Property

        Friend ReadOnly Property Edit() As System.Drawing.Bitmap
            Get
                Return AnhTrong()
            End Get
        End Property

        Friend ReadOnly Property Excel() As System.Drawing.Bitmap
            Get
                Return AnhTrong()
            End Get
        End Property

        Friend ReadOnly Property Folder() As System.Drawing.Bitmap
            Get
                Return AnhTrong()
            End Get
        End Property

        Friend ReadOnly Property KhoaDuLieu() As System.Drawing.Bitmap
            Get
                Return AnhTrong()
            End Get
        End Property

        Friend ReadOnly Property LapSBD() As System.Drawing.Bitmap
            Get
                Return AnhTrong()
            End Get
        End Property

        Friend ReadOnly Property NhapTruong() As System.Drawing.Bitmap
            Get
                Return AnhTrong()
            End Get
        End Property

        Friend ReadOnly Property Print() As System.Drawing.Bitmap
            Get
                Return AnhTrong()
            End Get
        End Property

        Friend ReadOnly Property Remove() As System.Drawing.Bitmap
            Get
                Return AnhTrong()
            End Get
        End Property

        Friend ReadOnly Property Save() As System.Drawing.Bitmap
            Get
                Return AnhTrong()
            End Get
        End Property

        Friend ReadOnly Property Search() As System.Drawing.Bitmap
            Get
                Return AnhTrong()
            End Get
        End Property

        Friend ReadOnly Property ThongKe() As System.Drawing.Bitmap
            Get
                Return AnhTrong()
            End Get
        End Property
    End Module
End Namespace
