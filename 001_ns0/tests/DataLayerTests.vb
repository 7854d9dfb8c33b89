Imports System.Data
Imports System.Data.SQLite
Imports ns0
Imports TelvaLin

''' <summary>
''' The data layer on db_Icons.db (made by the build from Data\db_Icons.sql and copied beside the
''' test assembly): installing a pack file, and saving a pack record.
''' </summary>
Public Class DataLayerTests

    ''' <summary>
    ''' The database the program uses: db_Icons.db beside its assembly.
    ''' </summary>
    Private Shared ReadOnly DbFile As String = IO.Path.Combine(IO.Path.GetDirectoryName(GetType(Transactions).Assembly.Location), "db_Icons.db")

    Private Shared Function Png(c As Color, size As Integer) As Byte()
        Using bmp As New Bitmap(size, size)
            Using g As Graphics = Graphics.FromImage(bmp)
                g.Clear(c)
            End Using
            Return bmp.ToByte()
        End Using
    End Function

    ''' <summary>
    ''' A pack file as the program reads it: an SQLite file holding tblPacks (one pack) and
    ''' tblIconDetails (its icons), with the columns of db_Icons.db.
    ''' </summary>
    Private Shared Function MakePackFile(packName As String, titles As String()) As String
        Dim file As String = IO.Path.Combine(IO.Path.GetTempPath(), "telmeto_" & Guid.NewGuid.ToString("N") & ".fip_pack")
        Using cnn As New SQLiteConnection("Data Source=" & file & ";Version=3")
            cnn.Open()
            Using cmd As New SQLiteCommand("CREATE TABLE tblPacks (ID INTEGER PRIMARY KEY AUTOINCREMENT, clmPackName TEXT, clmLogo BLOB, clmShell BLOB, clmIsSvg BOOLEAN, clmSerial TEXT, clmTemplate BOOLEAN, clmColor TEXT)", cnn)
                cmd.ExecuteNonQuery()
            End Using
            Using cmd As New SQLiteCommand("CREATE TABLE tblIconDetails (ID INTEGER PRIMARY KEY AUTOINCREMENT, clmPackID INTEGER, clmImage BLOB, clmShell BLOB, clmIcon BLOB, clmLayer_0 BLOB, clmLayer_1 TEXT, clmLayer_2 BLOB, clmLayer_3 TEXT, clmLayer_4 BLOB, clmNormal TEXT, clmDouble TEXT, clmTitle TEXT, clmThumb_0 TEXT, clmThumb_1 TEXT, clmThumb_2 TEXT, clmBackMask TEXT, clmFrontMask TEXT, clmColor TEXT, clmColors TEXT, clmNormalVariables TEXT, clmDoubleVariables TEXT, clmDefaultBackColor TEXT, clmCoverTransform TEXT, clmBackTransform TEXT)", cnn)
                cmd.ExecuteNonQuery()
            End Using
            Using cmd As New SQLiteCommand("INSERT INTO tblPacks (clmPackName, clmLogo, clmShell, clmIsSvg, clmSerial, clmTemplate, clmColor) VALUES (@name, @logo, @shell, 0, '', 0, '')", cnn)
                cmd.Parameters.AddWithValue("@name", packName)
                cmd.Parameters.AddWithValue("@logo", Png(Color.Blue, 128))
                cmd.Parameters.AddWithValue("@shell", Png(Color.Blue, 16))
                cmd.ExecuteNonQuery()
            End Using
            For Each title As String In titles
                Using cmd As New SQLiteCommand("INSERT INTO tblIconDetails (clmPackID, clmImage, clmShell, clmIcon, clmTitle) VALUES (1, @image, @shell, @icon, @title)", cnn)
                    cmd.Parameters.AddWithValue("@image", Png(Color.Red, 128))
                    cmd.Parameters.AddWithValue("@shell", Png(Color.Red, 16))
                    cmd.Parameters.AddWithValue("@icon", Conversions.ConvertIconByte(Conversions.ConvertImgIcon(Png(Color.Red, 64).ByteToImage())(0)))
                    cmd.Parameters.AddWithValue("@title", title)
                    cmd.ExecuteNonQuery()
                End Using
            Next
        End Using
        Return file
    End Function

    <Fact>
    Public Sub InstallPack_PutsPackAndIconsIntoTheDatabase_AndFindsItByName()
        Dim packName As String = "Test pack " & Guid.NewGuid.ToString("N")
        Dim pack As New IconPack(MakePackFile(packName, {"first", "second"}))
        Assert.True(pack.IsValid)
        Assert.False(Transactions.IsPackExists(packName))

        Transactions.InstallPack(pack)

        Assert.True(Transactions.IsPackExists(packName))
        Dim packID As Integer = Transactions.GetPackID(packName)
        Assert.True(packID > 1)

        Dim installed As New SingleItem_Pack(packID)
        Assert.Equal(packName, installed.clmPackName)
        Assert.Equal(128, installed.clmLogo.ByteToImage().Width)

        ' The icons, read straight from db_Icons.db.
        Dim icons As New DataTable
        Using cnn As New SQLiteConnection("Data Source=" & DbFile & ";Version=3")
            Using da As New SQLiteDataAdapter("Select * From tblIconDetails Where clmPackID=@id Order By ID", cnn)
                da.SelectCommand.Parameters.AddWithValue("@id", packID)
                da.Fill(icons)
            End Using
        End Using
        Assert.Equal({"first", "second"}, icons.Rows.Cast(Of DataRow).Select(Function(r) r("clmTitle").ToString).ToArray())
        Assert.Equal(Color.Red.ToArgb, CType(CType(icons.Rows(0)("clmImage"), Byte()).ByteToImage(), Bitmap).GetPixel(64, 64).ToArgb)
        Assert.NotEmpty(CType(icons.Rows(1)("clmIcon"), Byte()))

        Transactions.tblIconDetails_DeleteBatch(packID)
        installed.Delete()
        Assert.False(Transactions.IsPackExists(packName))
    End Sub

    <Fact>
    Public Sub SingleItemPack_SaveInsertsForNewID_ThenUpdatesTheSameRow()
        Dim packName As String = "Saved pack " & Guid.NewGuid.ToString("N")
        Dim pack As New SingleItem_Pack
        Assert.Equal(-1, pack.ID)
        pack.clmPackName = packName
        pack.clmLogo = Png(Color.Green, 128)
        pack.clmShell = Png(Color.Green, 16)
        pack.clmColor = "246;220;111"
        pack.Save()

        Dim packID As Integer = Transactions.GetPackID(packName)
        Assert.True(packID > 1)
        Dim saved As New SingleItem_Pack(packID)
        Assert.Equal(packID, saved.ID)
        Assert.Equal(packName, saved.clmPackName)
        Assert.Equal("246;220;111", saved.clmColor)
        Assert.False(saved.clmTemplate)

        saved.clmPackName = packName & " renamed"
        saved.clmTemplate = True
        saved.Save()

        Assert.False(Transactions.IsPackExists(packName))
        Assert.Equal(packID, Transactions.GetPackID(packName & " renamed"))
        Dim updated As New SingleItem_Pack(packID)
        Assert.Equal(packName & " renamed", updated.clmPackName)
        Assert.True(updated.clmTemplate)
        Assert.Equal(128, updated.clmLogo.ByteToImage().Width)

        updated.Delete()
        Assert.Equal(-1, New SingleItem_Pack(packID).ID)
    End Sub

End Class
