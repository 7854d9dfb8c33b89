' Keeps the local SQLite tables of packs, icon details, merge icons, preview images, colors,
' backgrounds, history and projects in step with the application. Single-row writes go through
' module-level DataTable and adapter pairs, while batch deletes and schema statements build
' SQLiteCommand objects on the shared Connection and call OpenConnection first. InstallPack ties
' the pieces together: it saves a pack row if the name is new, reads the pack ID back by name,
' copies every icon row under that ID and then renders PNG previews inside one transaction.
' GetIconMerge and GetSVG share the IsMergeSvg and MergeSvgS fields, which each call resets and
' then sets when the stored content turns out to be SVG markup.
Imports System.Data.SQLite
Namespace TelvaLin
''' <summary>
''' Write helpers for the local tables. Each table is worked through a shared DataTable and adapter
''' pair: GetDataRowByID prepares the table for the given ID, the row is changed in memory, and
''' SaveData writes it to the database. Update and Delete always act on Rows(0), so they
''' depend on that row being the one for ID. Batch deletes and schema changes run SQL directly on
''' Connection.
''' </summary>
Public Module Transactions

    'Backgrounds
#Region "Backgrounds"
    ''' <summary>
    ''' Each table has its own adapter: Adapter0 packs, Adapter1 backgrounds, Adapter2 history,
    ''' Adapter3 merge icons, Adapter4 colors, Adapter5 icon details, Adapter6 images, Adapter7
    ''' projects and Adapter8 project details. Passing the wrong adapter with a table would write
    ''' rows to the wrong place, so keep each pair together when adding a new table.
    ''' </summary>
    Public Function tblBackgrounds_Insert(ID As Integer,
                                       clmImage() As Byte,
                                       clmName As String,
                                       clmSvg As String,
                                       clmSerial As String) As String
        ' GetDataRowByID is called before Rows.Add, as in Update and Delete, so the shared
        ' dtBackgrounds is prepared for this ID before the new row is appended to it.
        GetDataRowByID(dtBackgrounds, Adapter1, ID)
        ' Rows.Add matches values to columns by position, not by name, so the argument order (ID,
        ' image, name, svg, serial) must follow the column order of dtBackgrounds; adding a column
        ' means changing this call in step.
        dtBackgrounds.Rows.Add(ID, clmImage, clmName, clmSvg, clmSerial)
        SaveData(dtBackgrounds, Adapter1)
    End Function
    ''' <summary>
    ''' Update replaces all five columns at once, so a caller that only changes the name must still
    ''' pass the current image, svg and serial, or those columns are overwritten with what it
    ''' passes.
    ''' </summary>
    Public Function tblBackgrounds_Update(ID As Integer,
                                           clmImage() As Byte,
                                           clmName As String,
                                           clmSvg As String,
                                           clmSerial As String) As String
        GetDataRowByID(dtBackgrounds, Adapter1, ID)
        ' Every column is rewritten, ID included, on the row left first by GetDataRowByID.
        dtBackgrounds.Rows(0)("ID") = ID
        dtBackgrounds.Rows(0)("clmImage") = clmImage
        dtBackgrounds.Rows(0)("clmName") = clmName
        dtBackgrounds.Rows(0)("clmSvg") = clmSvg
        dtBackgrounds.Rows(0)("clmSerial") = clmSerial
        ' Writing back only happens here; until SaveData runs, the changed values exist only in
        ' the in-memory row.
        SaveData(dtBackgrounds, Adapter1)
    End Function
    Public Function tblBackgrounds_Delete(ID As Integer) As String
        GetDataRowByID(dtBackgrounds, Adapter1, ID)
        ' Delete only marks the row; SaveData sends the removal to the database.
        dtBackgrounds.Rows(0).Delete()
        SaveData(dtBackgrounds, Adapter1)
    End Function
#End Region

    'History
#Region "History"
    ''' <summary>
    ''' Six values go in by position (ID, path, pack, icon, color, time); clmTime is a string, so
    ''' any date format is the caller's choice and is stored as given.
    ''' </summary>
    Public Function tblHistory_Insert(ID As Integer,
                                       clmPath As String,
                                       clmPack As String,
                                       clmIcon As String,
                                       clmColor As String,
                                       clmTime As String) As String
        GetDataRowByID(dtHistory, Adapter2, ID)
        dtHistory.Rows.Add(ID, clmPath, clmPack, clmIcon, clmColor, clmTime)
        SaveData(dtHistory, Adapter2)
    End Function
    ''' <summary>
    ''' Like the other Update methods, every column of the history row is overwritten, so callers
    ''' pass the full row, not only the changed fields.
    ''' </summary>
    Public Function tblHistory_Update(ID As Integer,
                                       clmPath As String,
                                       clmPack As String,
                                       clmIcon As String,
                                       clmColor As String,
                                       clmTime As String) As String
        GetDataRowByID(dtHistory, Adapter2, ID)
        dtHistory.Rows(0)("ID") = ID
        dtHistory.Rows(0)("clmPath") = clmPath
        dtHistory.Rows(0)("clmPack") = clmPack
        dtHistory.Rows(0)("clmIcon") = clmIcon
        dtHistory.Rows(0)("clmColor") = clmColor
        dtHistory.Rows(0)("clmTime") = clmTime
        SaveData(dtHistory, Adapter2)
    End Function
    ''' <summary>
    ''' Deleting an ID depends on GetDataRowByID leaving that row at index 0; the row is only
    ''' marked, and SaveData removes it from the database.
    ''' </summary>
    Public Function tblHistory_Delete(ID As Integer) As String
        GetDataRowByID(dtHistory, Adapter2, ID)
        dtHistory.Rows(0).Delete()
        SaveData(dtHistory, Adapter2)
    End Function
#End Region

    'Packs
#Region "Packs"
    ''' <summary>
    ''' Eight values go in by position: ID, name, logo, shell, the svg flag, serial, template flag
    ''' and color. InstallPack reaches this table through SingleItem_Pack rather than calling this
    ''' directly.
    ''' </summary>
    Public Function tblPacks_Insert(ID As Integer,
                                       clmPackName As String,
                                       clmLogo() As Byte,
                                       clmShell() As Byte,
                                       clmIsSvg As Boolean,
                                       clmSerial As String,
                                       clmTemplate As Boolean,
                                       clmColor As String) As String
        GetDataRowByID(dtPacks, Adapter0, ID)
        ' The logo and shell arrive as byte arrays; a Nothing shell (as InstallPack passes when
        ' the source column is DBNull) is handed to Rows.Add as is.
        dtPacks.Rows.Add(ID,
                             clmPackName,
                             clmLogo,
                             clmShell,
                             clmIsSvg,
                             clmSerial,
                             clmTemplate,
                             clmColor)
        SaveData(dtPacks, Adapter0)
    End Function
    ''' <summary>
    ''' All eight columns are rewritten, including clmSerial and clmColor, so updating a pack name
    ''' alone still needs the existing serial and color passed back in.
    ''' </summary>
    Public Function tblPacks_Update(ID As Integer,
                                    clmPackName As String,
                                    clmLogo() As Byte,
                                    clmShell() As Byte,
                                    clmIsSvg As Boolean,
                                    clmSerial As String,
                                    clmTemplate As Boolean,
                                    clmColor As String) As String
        GetDataRowByID(dtPacks, Adapter0, ID)
        dtPacks.Rows(0)("ID") = ID
        dtPacks.Rows(0)("clmPackName") = clmPackName
        dtPacks.Rows(0)("clmLogo") = clmLogo
        dtPacks.Rows(0)("clmShell") = clmShell
        dtPacks.Rows(0)("clmIsSvg") = clmIsSvg
        dtPacks.Rows(0)("clmSerial") = clmSerial
        dtPacks.Rows(0)("clmTemplate") = clmTemplate
        dtPacks.Rows(0)("clmColor") = clmColor
        SaveData(dtPacks, Adapter0)
    End Function
    ''' <summary>
    ''' Removing a pack row here leaves its tblIconDetails and tblImages rows in place;
    ''' tblIconDetails_DeleteBatch with the same pack ID removes the icon rows.
    ''' </summary>
    Public Function tblPacks_Delete(ID As Integer) As String
        GetDataRowByID(dtPacks, Adapter0, ID)
        dtPacks.Rows(0).Delete()
        SaveData(dtPacks, Adapter0)
    End Function
#End Region

    'IconDetails
#Region "IconDetails"
    ''' <summary>
    ''' Twenty-five values make up one icon row. Layers 0, 2 and 4 are byte arrays, while layers 1
    ''' and 3 are strings, as are the normal and double texts; InstallPack stores those text layers
    ''' encrypted when the pack has a pass.
    ''' </summary>
    Public Function tblIconDetails_Insert(ID As Integer,
                                           clmPackID As Integer,
                                           clmImage() As Byte,
                                           clmShell() As Byte,
                                           clmIcon() As Byte,
                                           clmLayer_0() As Byte,
                                           clmLayer_1 As String,
                                           clmLayer_2() As Byte,
                                           clmLayer_3 As String,
                                           clmLayer_4() As Byte,
                                           clmNormal As String,
                                           clmDouble As String,
                                           clmTitle As String,
                                           clmThumb_0 As String,
                                           clmThumb_1 As String,
                                           clmThumb_2 As String,
                                           clmBackMask As String,
                                           clmFrontMask As String,
                                           clmColor As String,
                                           clmColors As String,
                                           clmNormalVariables As String,
                                           clmDoubleVariables As String,
                                           clmDefaultBackColor As String,
                                           clmCoverTransform As String,
                                           clmBackTransform As String) As String
        GetDataRowByID(dtIconDetails, Adapter5, ID)
        ' The value order here, from ID through clmBackTransform, must match the column order of
        ' dtIconDetails exactly, since Rows.Add assigns by position.
        dtIconDetails.Rows.Add(ID,
                             clmPackID,
                             clmImage,
                             clmShell,
                             clmIcon,
                             clmLayer_0,
                             clmLayer_1,
                             clmLayer_2,
                             clmLayer_3,
                             clmLayer_4,
                             clmNormal,
                             clmDouble,
                             clmTitle,
                             clmThumb_0,
                             clmThumb_1,
                             clmThumb_2,
                             clmBackMask,
                             clmFrontMask,
                             clmColor,
                             clmColors,
                             clmNormalVariables,
                             clmDoubleVariables,
                             clmDefaultBackColor,
                             clmCoverTransform,
                             clmBackTransform)
        SaveData(dtIconDetails, Adapter5)
    End Function
    ''' <summary>
    ''' Each of the 25 columns is overwritten from the arguments, so a partial change still needs
    ''' every other value passed back unchanged.
    ''' </summary>
    Public Function tblIconDetails_Update(ID As Integer,
                                           clmPackID As Integer,
                                           clmImage() As Byte,
                                           clmShell() As Byte,
                                           clmIcon() As Byte,
                                           clmLayer_0() As Byte,
                                           clmLayer_1 As String,
                                           clmLayer_2() As Byte,
                                           clmLayer_3 As String,
                                           clmLayer_4() As Byte,
                                           clmNormal As String,
                                           clmDouble As String,
                                           clmTitle As String,
                                           clmThumb_0 As String,
                                           clmThumb_1 As String,
                                           clmThumb_2 As String,
                                           clmBackMask As String,
                                           clmFrontMask As String,
                                           clmColor As String,
                                           clmColors As String,
                                           clmNormalVariables As String,
                                           clmDoubleVariables As String,
                                           clmDefaultBackColor As String,
                                           clmCoverTransform As String,
                                           clmBackTransform As String) As String
        GetDataRowByID(dtIconDetails, Adapter5, ID)
        dtIconDetails.Rows(0)("ID") = ID
        dtIconDetails.Rows(0)("clmPackID") = clmPackID
        dtIconDetails.Rows(0)("clmImage") = clmImage
        dtIconDetails.Rows(0)("clmShell") = clmShell
        dtIconDetails.Rows(0)("clmIcon") = clmIcon
        dtIconDetails.Rows(0)("clmLayer_0") = clmLayer_0
        dtIconDetails.Rows(0)("clmLayer_1") = clmLayer_1
        dtIconDetails.Rows(0)("clmLayer_2") = clmLayer_2
        dtIconDetails.Rows(0)("clmLayer_3") = clmLayer_3
        dtIconDetails.Rows(0)("clmLayer_4") = clmLayer_4
        dtIconDetails.Rows(0)("clmNormal") = clmNormal
        dtIconDetails.Rows(0)("clmDouble") = clmDouble
        dtIconDetails.Rows(0)("clmTitle") = clmTitle
        dtIconDetails.Rows(0)("clmThumb_0") = clmThumb_0
        dtIconDetails.Rows(0)("clmThumb_1") = clmThumb_1
        dtIconDetails.Rows(0)("clmThumb_2") = clmThumb_2
        dtIconDetails.Rows(0)("clmBackMask") = clmBackMask
        dtIconDetails.Rows(0)("clmFrontMask") = clmFrontMask
        dtIconDetails.Rows(0)("clmColor") = clmColor
        dtIconDetails.Rows(0)("clmColors") = clmColors
        dtIconDetails.Rows(0)("clmNormalVariables") = clmNormalVariables
        dtIconDetails.Rows(0)("clmDoubleVariables") = clmDoubleVariables
        dtIconDetails.Rows(0)("clmDefaultBackColor") = clmDefaultBackColor
        dtIconDetails.Rows(0)("clmCoverTransform") = clmCoverTransform
        dtIconDetails.Rows(0)("clmBackTransform") = clmBackTransform
        ' One SaveData call writes the whole row; if it throws, the in-memory row keeps the new
        ' values while the database keeps the old ones.
        SaveData(dtIconDetails, Adapter5)
    End Function
    Public Function tblIconDetails_Delete(ID As Integer) As String
        GetDataRowByID(dtIconDetails, Adapter5, ID)
        dtIconDetails.Rows(0).Delete()
        SaveData(dtIconDetails, Adapter5)
    End Function
    ''' <summary>
    ''' PackID is an Integer, so the concatenated filter text is always a plain number such as
    ''' clmPackID=7, which deletes every icon of pack 7 whatever its ID.
    ''' </summary>
    Public Function tblIconDetails_DeleteBatch(PackID As Integer) As String
        ' Removes every icon row of the pack in one statement, not row by row through the
        ' dtIconDetails table.
        Dim sqliteCommand As New SQLiteCommand("Delete From tblIconDetails Where clmPackID=" & PackID, Connection)
        ' The command is built first, but ExecuteNonQuery needs an open connection, so
        ' OpenConnection runs before executing it.
        OpenConnection()
        sqliteCommand.ExecuteNonQuery()
        sqliteCommand.Dispose()
        ' The connection is left open afterwards; OpenConnection does nothing when the state is
        ' already Open.
        OpenConnection()
    End Function
#End Region

    'IconMerge
#Region "IconMerge"
    ''' <summary>
    ''' Eight values by position, ending with clmAllowMerge; clmData is the value GetIconMerge and
    ''' GetSVG later decrypt to get the key for clmSvg.
    ''' </summary>
    Public Function tblIconMerge_Insert(ID As Integer,
                                       clmPack As String,
                                       clmImage As Byte(),
                                       clmTitle As String,
                                       clmSvg As String,
                                       clmSerial As String,
                                       clmData As String,
                                       clmAllowMerge As Boolean) As String
        GetDataRowByID(dtIconMerge, Adapter3, ID)
        dtIconMerge.Rows.Add(ID,
                             clmPack,
                             clmImage,
                             clmTitle,
                             clmSvg,
                             clmSerial,
                             clmData,
                             clmAllowMerge)
        SaveData(dtIconMerge, Adapter3)
    End Function
    ''' <summary>
    ''' Only seven columns are set here; clmAllowMerge is not among them, so the row keeps the
    ''' clmAllowMerge value it already has.
    ''' </summary>
    Public Function tblIconMerge_Update(ID As Integer,
                                       clmPack As String,
                                       clmImage As Byte(),
                                       clmTitle As String,
                                       clmSvg As String,
                                       clmSerial As String,
                                       clmData As String) As String
        GetDataRowByID(dtIconMerge, Adapter3, ID)
        dtIconMerge.Rows(0)("ID") = ID
        dtIconMerge.Rows(0)("clmPack") = clmPack
        dtIconMerge.Rows(0)("clmImage") = clmImage
        dtIconMerge.Rows(0)("clmTitle") = clmTitle
        dtIconMerge.Rows(0)("clmSvg") = clmSvg
        dtIconMerge.Rows(0)("clmSerial") = clmSerial
        dtIconMerge.Rows(0)("clmData") = clmData
        SaveData(dtIconMerge, Adapter3)
    End Function
    Public Function tblIconMerge_Delete(ID As Integer) As String
        GetDataRowByID(dtIconMerge, Adapter3, ID)
        dtIconMerge.Rows(0).Delete()
        SaveData(dtIconMerge, Adapter3)
    End Function
    ''' <summary>
    ''' Every merge row whose clmPack equals the given name is removed in one statement, bypassing
    ''' dtIconMerge.
    ''' </summary>
    Public Function tblIconMerge_BatchDelete(Pack As String) As String
        ' Pack is bound as a parameter and matched exactly, so only rows of that pack name go.
        Dim sqliteCommand As New SQLiteCommand("Delete from tblIconMerge Where clmPack = @Pack", Connection)
        sqliteCommand.Parameters.AddWithValue("@Pack", Pack)
        OpenConnection()
        sqliteCommand.ExecuteNonQuery()
        sqliteCommand.Dispose()
        ' As in the other batch statements, the connection is left open after the command is
        ' disposed.
        OpenConnection()
    End Function
#End Region

    'Images
#Region "Images"
    ''' <summary>
    ''' Four values by position: ID, owning pack ID, PNG bytes and the color string the image was
    ''' rendered with. InstallPack calls this with ID -1 once per color.
    ''' </summary>
    Public Function tblImages_Insert(ID As Integer,
                                     clmPackID As Integer,
                                     clmImage() As Byte,
                                     clmColor As String) As String
        GetDataRowByID(dtImages, Adapter6, ID)
        dtImages.Rows.Add(ID, clmPackID, clmImage, clmColor)
        SaveData(dtImages, Adapter6)
    End Function
    ''' <summary>
    ''' ID is not written back here, unlike the other Update methods; only the pack ID, image bytes
    ''' and color change.
    ''' </summary>
    Public Function tblImages_Update(ID As Integer,
                                     clmPackID As Integer,
                                     clmImage() As Byte,
                                     clmColor As String) As String
        GetDataRowByID(dtImages, Adapter6, ID)
        dtImages.Rows(0)("clmPackID") = clmPackID
        dtImages.Rows(0)("clmImage") = clmImage
        dtImages.Rows(0)("clmColor") = clmColor
        SaveData(dtImages, Adapter6)
    End Function
    ''' <summary>
    ''' Deletes one preview image; the pack and icon rows it belongs to are left alone.
    ''' </summary>
    Public Function tblImages_Delete(ID As Integer) As String
        GetDataRowByID(dtImages, Adapter6, ID)
        dtImages.Rows(0).Delete()
        SaveData(dtImages, Adapter6)
    End Function
#End Region

    'Colors
#Region "Colors"
    ''' <summary>
    ''' Four values by position: ID, title, the colors text and an image.
    ''' </summary>
    Public Function tblColors_Insert(ID As Integer,
                                     clmTitle As String,
                                     clmColors As String,
                                     clmImage() As Byte) As String
        GetDataRowByID(dtColors, Adapter4, ID)
        dtColors.Rows.Add(ID, clmTitle, clmColors, clmImage)
        SaveData(dtColors, Adapter4)
    End Function
    ''' <summary>
    ''' All four columns are overwritten, so the image must be passed even when only the title
    ''' changes.
    ''' </summary>
    Public Function tblColors_Update(ID As Integer,
                                     clmTitle As String,
                                     clmColors As String,
                                     clmImage() As Byte) As String
        GetDataRowByID(dtColors, Adapter4, ID)
        dtColors.Rows(0)("ID") = ID
        dtColors.Rows(0)("clmTitle") = clmTitle
        dtColors.Rows(0)("clmColors") = clmColors
        dtColors.Rows(0)("clmImage") = clmImage
        SaveData(dtColors, Adapter4)
    End Function
    Public Function tblColors_Delete(ID As Integer) As String
        GetDataRowByID(dtColors, Adapter4, ID)
        dtColors.Rows(0).Delete()
        SaveData(dtColors, Adapter4)
    End Function
#End Region

#Region "Index Functions"
    ''' <summary>
    ''' The name goes into a Like filter after each single quote is doubled, so a name such as Kid's
    ''' Icons becomes Kid''s Icons and stays one quoted literal. Any exception from GetData, for
    ''' example from a filter it cannot parse, is reported as False rather than thrown.
    ''' </summary>
    Public Function IsPackExists(_PackName As String) As Boolean
        Try
            ' Any matching row counts, so a pack exists as soon as one row's clmPackName satisfies
            ' the Like comparison with the given name.
            If GetData(dtPacks, "clmPackName Like '" & Replace(_PackName, "'", "''") & "'").Rows.Count > 0 Then
                Return True
            Else
                Return False
            End If
        Catch
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Returns the ID of the first row matching the same Like filter as IsPackExists, or -1 when
    ''' nothing matches or GetData throws. The filter runs twice: once to count and once to read the
    ''' ID.
    ''' </summary>
    Public Function GetPackID(_PackName As String) As Integer
        Try
            If GetData(dtPacks, "clmPackName Like '" & Replace(_PackName, "'", "''") & "'").Rows.Count > 0 Then
                ' The ID column comes back as Object and is converted to Integer on return.
                Return GetData(dtPacks, "clmPackName Like '" & Replace(_PackName, "'", "''") & "'").Rows(0)("ID")
            Else
                Return -1
            End If
        Catch
            Return -1
        End Try
    End Function
    ''' <summary>
    ''' Opens the shared connection only when it is not already Open, so every batch and schema
    ''' method can call it before executing without tracking the connection's state.
    ''' </summary>
    Public Sub OpenConnection()
        If Not Connection.State = ConnectionState.Open Then
            Connection.Open()
        End If
    End Sub
    ''' <summary>
    ''' The counterpart to OpenConnection: closes only when the state is Open, so calling it on a
    ''' closed connection does nothing.
    ''' </summary>
    Public Sub CloseConnection()
        If Connection.State = ConnectionState.Open Then
            Connection.Close()
        End If
    End Sub
#End Region

#Region "Packs"
    ''' <summary>
    ''' Two branches: with a pass, the pack's serial comes from SerialNumber, a fixed color is
    ''' stored and the text layers are re-encrypted under a key built from HDID and SerialNumber;
    ''' without one, the serial comes from the pack row and the icon texts are stored as they
    ''' arrive. Both branches then save every icon under the pack ID and, for SVG packs, render
    ''' previews.
    ''' </summary>
    Public Sub InstallPack(_Pack As IconPack)
        If _Pack.HasPass = True Then
            Dim _ID As Integer
            _ID = -1
            Dim _SingleItem As New SingleItem_Pack
            ' The pack row is saved only when no pack of that name exists; for an existing name,
            ' the icons below are added under the existing pack's ID, next to any icons it already
            ' has.
            If IsPackExists(_Pack.Pack("clmPackName")) = False Then
                With _SingleItem
                    .ID = -1
                    .clmPackName = _Pack.Pack("clmPackName")
                    .clmLogo = _Pack.Pack("clmLogo")
                    ' DBNull cannot be assigned to a byte-array property, so a missing shell is
                    ' turned into Nothing first; IIf evaluates both arguments, which here are
                    ' plain reads.
                    .clmShell = IIf(IsDBNull(_Pack.Pack("clmShell")), Nothing, _Pack.Pack("clmShell"))
                    .clmIsSvg = _Pack.Pack("clmIsSvg")
                    .clmSerial = _Pack.SerialNumber
                    .clmColor = "246;220;111"
                    .clmTemplate = _Pack.Pack("clmTemplate")
                    .Save()
                End With
            End If
            ' The ID is read back by name after the optional Save, so it is the same whether the
            ' pack was new or already present; it is -1 if the lookup finds nothing or fails.
            _ID = GetPackID(_Pack.Pack("clmPackName"))
            ' The transaction covers the icon rows and previews. It is committed only after the
            ' pack object has been disposed, and rolled back when a save or render throws.
            Using _Transation = Connection.BeginTransaction
            ' Each source row becomes a new tblIconDetails row with ID -1 and clmPackID set to
            ' _ID; blob columns that hold DBNull are stored as Nothing, and text columns go
            ' through ToString, so DBNull becomes an empty string.
            For index As Integer = 0 To _Pack.Icons.Rows.Count - 1
                Dim _Icon As New SingleItem_IconDetails
                With _Icon
                    .ID = -1
                    .clmColor = _Pack.Icons.Rows(index).Item("clmColor").ToString
                    .clmColors = _Pack.Icons.Rows(index).Item("clmColors").ToString
                    .clmIcon = IIf(IsDBNull(_Pack.Icons.Rows(index).Item("clmIcon")), Nothing, _Pack.Icons.Rows(index).Item("clmIcon"))
                    .clmImage = IIf(IsDBNull(_Pack.Icons.Rows(index).Item("clmImage")), Nothing, _Pack.Icons.Rows(index).Item("clmImage"))
                    .clmPackID = _ID
                    .clmShell = IIf(IsDBNull(_Pack.Icons.Rows(index).Item("clmShell")), Nothing, _Pack.Icons.Rows(index).Item("clmShell"))

                    .clmTitle = _Pack.Icons.Rows(index).Item("clmTitle").ToString
                    .clmBackMask = _Pack.Icons.Rows(index).Item("clmBackMask").ToString
                    .clmBackTransform = _Pack.Icons.Rows(index).Item("clmBackTransform").ToString
                    .clmCoverTransform = _Pack.Icons.Rows(index).Item("clmCoverTransform").ToString
                    .clmDefaultBackColor = _Pack.Icons.Rows(index).Item("clmDefaultBackColor").ToString
                    ' Non-blank text is decrypted with the pack key and encrypted again with HDID,
                    ' a dash and SerialNumber; for HDID H1 and serial S1, the new key is H1-S1. A
                    ' blank column is stored as an empty string. Because IIf computes both results
                    ' before choosing, the decrypt and encrypt also run for blank text.
                    .clmDouble = IIf(_Pack.Icons.Rows(index).Item("clmDouble").ToString.Trim <> "", Security._O_Security.EncryptTextU(Security._O_Security.DecryptTextU(_Pack.Icons.Rows(index).Item("clmDouble"), "PACK_KEY_PLACEHOLDER").ToString, _Pack.HDID & "-" & _Pack.SerialNumber), "")
                    .clmDoubleVariables = _Pack.Icons.Rows(index).Item("clmDoubleVariables").ToString
                    .clmFrontMask = _Pack.Icons.Rows(index).Item("clmFrontMask").ToString
                    .clmLayer_0 = IIf(IsDBNull(_Pack.Icons.Rows(index).Item("clmLayer_0")), Nothing, _Pack.Icons.Rows(index).Item("clmLayer_0"))
                    ' Layers 1 and 3 are the string layers, so they get the same re-encryption as
                    ' clmNormal and clmDouble, while layers 0, 2 and 4 are byte arrays copied as
                    ' they are.
                    .clmLayer_1 = IIf(_Pack.Icons.Rows(index).Item("clmLayer_1").ToString.Trim <> "", Security._O_Security.EncryptTextU(Security._O_Security.DecryptTextU(_Pack.Icons.Rows(index).Item("clmLayer_1"), "PACK_KEY_PLACEHOLDER").ToString, _Pack.HDID & "-" & _Pack.SerialNumber), "")
                    .clmLayer_2 = IIf(IsDBNull(_Pack.Icons.Rows(index).Item("clmLayer_2")), Nothing, _Pack.Icons.Rows(index).Item("clmLayer_2"))
                    .clmLayer_3 = IIf(_Pack.Icons.Rows(index).Item("clmLayer_3").ToString.Trim <> "", Security._O_Security.EncryptTextU(Security._O_Security.DecryptTextU(_Pack.Icons.Rows(index).Item("clmLayer_3"), "PACK_KEY_PLACEHOLDER").ToString, _Pack.HDID & "-" & _Pack.SerialNumber), "")
                    .clmLayer_4 = IIf(IsDBNull(_Pack.Icons.Rows(index).Item("clmLayer_4")), Nothing, _Pack.Icons.Rows(index).Item("clmLayer_4"))
                    .clmNormal = IIf(_Pack.Icons.Rows(index).Item("clmNormal").ToString.Trim <> "", Security._O_Security.EncryptTextU(Security._O_Security.DecryptTextU(_Pack.Icons.Rows(index).Item("clmNormal"), "PACK_KEY_PLACEHOLDER").ToString, _Pack.HDID & "-" & _Pack.SerialNumber), "")
                    ' These four columns are assigned from the row object directly rather than
                    ' through ToString, so their conversion is left to the property types of
                    ' SingleItem_IconDetails.
                    .clmNormalVariables = _Pack.Icons.Rows(index).Item("clmNormalVariables")
                    .clmThumb_0 = _Pack.Icons.Rows(index).Item("clmThumb_0")
                    .clmThumb_1 = _Pack.Icons.Rows(index).Item("clmThumb_1")
                    .clmThumb_2 = _Pack.Icons.Rows(index).Item("clmThumb_2")

                    .Save()
                End With
            Next
            ' Previews are only made for SVG packs. A pack with exactly one icon gets one
            ' tblImages row per color; a pack with several icons gets its clmImage on each icon
            ' row redrawn instead.
            If _Pack.Pack("clmIsSvg") Then
                If _Pack.Icons.Rows.Count = 1 Then
                    ' Each piece is trimmed before use, so stray line-break characters left by the
                    ' split never reach ConvertRgbStringToColor, and blank pieces are skipped; a
                    ' clmColors text with three non-blank lines gives three tblImages rows.
                    Dim _Colors As String() = _Pack.Icons.Rows(0).Item("clmColors").ToString.Split(vbCrLf)
                    For _indexCollor As Integer = 0 To _Colors.Length - 1
                        If _Colors(_indexCollor).Trim <> "" Then
                            ' With a serial number, clmNormal is treated as encrypted under the
                            ' pack key and rendered at 256; without one it is used as stored text
                            ' and rendered at 128.
                            If _Pack.SerialNumber.Trim <> "" Then
                                Dim _NormalSvg As String = ApplyColor(Security._O_Security.DecryptTextU(_Pack.Icons.Rows(0).Item("clmNormal"), "PACK_KEY_PLACEHOLDER"), ConvertRgbStringToColor(_Colors(_indexCollor).Trim), _Pack.Icons.Rows(0).Item("clmNormalVariables"))

                                ' The PNG bytes are saved with the trimmed color string that
                                ' produced them, so a preview can be found again by pack ID and
                                ' color.
                                tblImages_Insert(-1, _ID, ToByte(ConvertSvgPng(_NormalSvg, 256)), _Colors(_indexCollor).Trim)
                            Else
                                Dim _NormalSvg As String = ApplyColor(_Pack.Icons.Rows(0).Item("clmNormal"), ConvertRgbStringToColor(_Colors(_indexCollor).Trim), _Pack.Icons.Rows(0).Item("clmNormalVariables"))
                                tblImages_Insert(-1, _ID, ToByte(ConvertSvgPng(_NormalSvg, 128)), _Colors(_indexCollor).Trim)
                            End If
                        End If
                    Next
                Else
                    ' Rows are read back from the table by pack ID, not taken from _Pack.Icons, so
                    ' they carry the IDs assigned on save; for an existing pack this also includes
                    ' icons that were already there.
                    Dim _Icons As DataTable = GetData(dtIconDetails, "clmPackID=" & _ID)
                    For _index As Integer = 0 To _Icons.Rows.Count - 1
                        Dim _SingleIcon As New SingleItem_IconDetails(_Icons.Rows(_index)("ID"))
                        Dim _SvgDetails As New GetSvgDetails(_ID, _Icons.Rows(_index)("ID"))
                        ' GetSvgDetails supplies the SVG, its default color and its variables,
                        ' which are joined with CRLF into the one string ApplyColor takes; the
                        ' result is rendered at 128 and saved into that icon's clmImage.
                        Dim _NormalImage As String = ApplyColor(_SvgDetails.NormalSvg, _SvgDetails.DefaultColor, Strings.Join((_SvgDetails.Variables).ToArray, vbCrLf))
                        _SingleIcon.clmImage = ToByte(ConvertSvgPng(_NormalImage, 128))
                        _SingleIcon.Save()
                    Next
                End If
            End If
            ' Both the icon table and the pack object are disposed here, so the caller must not
            ' use _Pack after InstallPack returns.
            _Pack.Icons.Dispose()
            _Pack.Dispose()
            _Transation.Commit()
            End Using
        Else
            'Not Pass
            Dim _ID As Integer = -1
            Dim _SingleItem As New SingleItem_Pack
            If IsPackExists(_Pack.Pack("clmPackName")) = False Then
                With _SingleItem
                    .ID = -1
                    .clmPackName = _Pack.Pack("clmPackName")
                    .clmLogo = _Pack.Pack("clmLogo")
                    .clmShell = IIf(IsDBNull(_Pack.Pack("clmShell")), Nothing, _Pack.Pack("clmShell"))
                    .clmIsSvg = _Pack.Pack("clmIsSvg")
                    ' Unlike the pass branch, the serial comes from the pack row itself, converted
                    ' with ToString so a DBNull gives an empty string.
                    .clmSerial = _Pack.Pack("clmSerial").ToString
                    .clmTemplate = _Pack.Pack("clmTemplate")
                    .Save()
                End With
            End If
            _ID = GetPackID(_Pack.Pack("clmPackName"))
            ' Same transaction scope as the pass branch: icon saves and preview renders either all
            ' commit or roll back together, while the pack row saved above is outside it.
            Using _Transation = Connection.BeginTransaction
            For index As Integer = 0 To _Pack.Icons.Rows.Count - 1
                Dim _Icon As New SingleItem_IconDetails
                With _Icon
                    .ID = -1
                    .clmColor = _Pack.Icons.Rows(index).Item("clmColor").ToString
                    .clmColors = _Pack.Icons.Rows(index).Item("clmColors").ToString
                    .clmIcon = IIf(IsDBNull(_Pack.Icons.Rows(index).Item("clmIcon")), Nothing, _Pack.Icons.Rows(index).Item("clmIcon"))
                    .clmImage = IIf(IsDBNull(_Pack.Icons.Rows(index).Item("clmImage")), Nothing, _Pack.Icons.Rows(index).Item("clmImage"))
                    .clmPackID = _ID
                    .clmShell = IIf(IsDBNull(_Pack.Icons.Rows(index).Item("clmShell")), Nothing, _Pack.Icons.Rows(index).Item("clmShell"))
                    .clmTitle = _Pack.Icons.Rows(index).Item("clmTitle").ToString
                    .clmBackMask = _Pack.Icons.Rows(index).Item("clmBackMask").ToString
                    .clmBackTransform = _Pack.Icons.Rows(index).Item("clmBackTransform").ToString
                    .clmCoverTransform = _Pack.Icons.Rows(index).Item("clmCoverTransform").ToString
                    .clmDefaultBackColor = _Pack.Icons.Rows(index).Item("clmDefaultBackColor").ToString
                    ' Text layers are trimmed and stored without re-encryption, so whatever form
                    ' they had in the source pack is what later readers get.
                    .clmDouble = _Pack.Icons.Rows(index).Item("clmDouble").ToString.Trim
                    .clmDoubleVariables = _Pack.Icons.Rows(index).Item("clmDoubleVariables").ToString
                    .clmFrontMask = _Pack.Icons.Rows(index).Item("clmFrontMask").ToString
                    .clmLayer_0 = IIf(IsDBNull(_Pack.Icons.Rows(index).Item("clmLayer_0")), Nothing, _Pack.Icons.Rows(index).Item("clmLayer_0"))
                    .clmLayer_1 = _Pack.Icons.Rows(index).Item("clmLayer_1").ToString.Trim
                    .clmLayer_2 = IIf(IsDBNull(_Pack.Icons.Rows(index).Item("clmLayer_2")), Nothing, _Pack.Icons.Rows(index).Item("clmLayer_2"))
                    .clmLayer_3 = _Pack.Icons.Rows(index).Item("clmLayer_3").ToString.Trim
                    .clmLayer_4 = IIf(IsDBNull(_Pack.Icons.Rows(index).Item("clmLayer_4")), Nothing, _Pack.Icons.Rows(index).Item("clmLayer_4"))
                    .clmNormal = _Pack.Icons.Rows(index).Item("clmNormal").ToString.Trim
                    ' Here the variables and thumbnails go through ToString, so DBNull values in
                    ' the source become empty strings.
                    .clmNormalVariables = _Pack.Icons.Rows(index).Item("clmNormalVariables").ToString
                    .clmThumb_0 = _Pack.Icons.Rows(index).Item("clmThumb_0").ToString
                    .clmThumb_1 = _Pack.Icons.Rows(index).Item("clmThumb_1").ToString
                    .clmThumb_2 = _Pack.Icons.Rows(index).Item("clmThumb_2").ToString
                    .Save()
                End With
            Next
            ' Preview rendering mirrors the pass branch; the serial check still decides whether
            ' clmNormal is decrypted with the pack key first.
            If _Pack.Pack("clmIsSvg") Then
                If _Pack.Icons.Rows.Count = 1 Then
                    Dim _Colors As String() = _Pack.Icons.Rows(0).Item("clmColors").ToString.Split(vbCrLf)
                    For _indexCollor As Integer = 0 To _Colors.Length - 1
                        If _Colors(_indexCollor).Trim <> "" Then
                            ' A non-blank serial means clmNormal is decrypted and rendered at 256;
                            ' otherwise it is used directly and rendered at 128.
                            If _Pack.SerialNumber.Trim <> "" Then
                                Dim _NormalSvg As String = ApplyColor(Security._O_Security.DecryptTextU(_Pack.Icons.Rows(0).Item("clmNormal"), "PACK_KEY_PLACEHOLDER"), ConvertRgbStringToColor(_Colors(_indexCollor).Trim), _Pack.Icons.Rows(0).Item("clmNormalVariables"))
                                tblImages_Insert(-1, _ID, ToByte(ConvertSvgPng(_NormalSvg, 256)), _Colors(_indexCollor).Trim)
                            Else
                                Dim _NormalSvg As String = ApplyColor(_Pack.Icons.Rows(0).Item("clmNormal"), ConvertRgbStringToColor(_Colors(_indexCollor).Trim), _Pack.Icons.Rows(0).Item("clmNormalVariables"))
                                tblImages_Insert(-1, _ID, ToByte(ConvertSvgPng(_NormalSvg, 128)), _Colors(_indexCollor).Trim)
                            End If
                        End If
                    Next
                Else
                    ' As above, the rows are read back by pack ID so each icon's ID is known and
                    ' its clmImage can be replaced and saved.
                    Dim _Icons As DataTable = GetData(dtIconDetails, "clmPackID=" & _ID)
                    For _index As Integer = 0 To _Icons.Rows.Count - 1
                        Dim _SingleIcon As New SingleItem_IconDetails(_Icons.Rows(_index)("ID"))
                        Dim _SvgDetails As New GetSvgDetails(_ID, _Icons.Rows(_index)("ID"))
                        Dim _NormalImage As String = ApplyColor(_SvgDetails.NormalSvg, _SvgDetails.DefaultColor, Strings.Join((_SvgDetails.Variables).ToArray, vbCrLf))
                        _SingleIcon.clmImage = ToByte(ConvertSvgPng(_NormalImage, 128))
                        _SingleIcon.Save()
                    Next
                End If
            End If
            ' Disposal comes before Commit, so the commit happens only if disposing the pack
            ' succeeds.
            _Pack.Icons.Dispose()
            _Pack.Dispose()
            _Transation.Commit()
            End Using
        End If

    End Sub
#End Region

#Region "Projects"
    ''' <summary>
    ''' IF NOT EXISTS makes both statements do nothing when the tables already exist, so this can
    ''' run at every start; it never changes an existing table, which is why clmPassword is added
    ''' separately for older databases.
    ''' </summary>
    Public Sub CreateProjectRequirements()
        ' Column order matches the positional values of tblProject_Insert (ID, title, preview,
        ' back, template, color, back color, password), and AUTOINCREMENT lets SQLite assign IDs.
        Dim sqliteCommand As New SQLiteCommand("CREATE TABLE IF NOT EXISTS tblProject(ID integer NOT NULL PRIMARY KEY AUTOINCREMENT UNIQUE,
                                                                        clmTitle text,
                                                                        clmPreview blob,
                                                                        clmBack blob,
                                                                        clmTemplate text,
                                                                        clmColor text,
                                                                        clmBackColor text,
                                                                        clmPassword text)", Connection)
        OpenConnection()
        sqliteCommand.ExecuteNonQuery()
        ' The 40 columns follow the same order as the values tblProjectDetails_Insert passes, from
        ' ID and ProjectID through Svg and SvgColor; ProjectID is what
        ' tblProjectDetails_DeleteByPoject filters on.
        Dim sqliteCommand2 As New SQLiteCommand("CREATE TABLE IF NOT EXISTS tblProjectDetails (
                                                     [ID] Integer PRIMARY KEY AUTOINCREMENT NOT NULL UNIQUE, [ProjectID] Integer,
                                                     [Preview] Blob, [AnnotaterType] Integer, [BackColor] Text, [BackgroundImage] Blob,
                                                     [BackgroundImageFlip] Integer, [BackOpacity] Integer, [BorderColor] Text, [BorderLine] Integer,
                                                     [BorderType] Integer, [BorderWidth] Integer, [ClipByCover] Boolean, [Font] Text, [HorizontalSkew] Integer,
                                                     [IsCover] Boolean, [IsMerge] Boolean, [KeepRatio] Boolean, [Locked] Boolean, [Mask] Text, [Object_X] Integer,
                                                     [Object_Y] Integer, [Object_H] Integer, [Object_W] Integer, [Radius] Integer, [RotateAngle] Integer,
                                                     [SkipBuild] Boolean, [Text] Text, [TextColor] Text, [TextMargin] Text, [TextOpacity] Integer, [TextOutline] Integer,
                                                     [TextOutlineColor] Text, [TextOutlineLineJoin] Integer, [TextOutlineOpacity] Integer, [TextType] Integer, [Title] Text,
                                                     [VerticalSkew] Integer, [Svg] text, [SvgColor] text)", Connection)
        OpenConnection()
        sqliteCommand2.ExecuteNonQuery()
        sqliteCommand.Dispose()
        sqliteCommand2.Dispose()
    End Sub
    ''' <summary>
    ''' ALTER TABLE ADD COLUMN fails when clmPassword already exists, as it does for tables made by
    ''' CreateProjectRequirements; the empty Catch absorbs that, and the NULL update in the same Try
    ''' is skipped too. On an older table the column is added and filled.
    ''' </summary>
    Public Sub CreateProjectRequirementsPass()
        Try
            Dim sqliteCommand As New SQLiteCommand("ALTER TABLE tblProject ADD COLUMN clmPassword Text", Connection)
            OpenConnection()
            sqliteCommand.ExecuteNonQuery()
            sqliteCommand.Dispose()
            ' Rows that existed before the column was added start as NULL; this sets them to an
            ' empty string so readers can compare clmPassword with text instead of checking for
            ' NULL.
            Dim sqliteCommand1000 As New SQLiteCommand("Update tblProject Set clmPassword='' Where clmPassword Is NULL", Connection)
            OpenConnection()
            sqliteCommand1000.ExecuteNonQuery()
            sqliteCommand1000.Dispose()
            OpenConnection()
        Catch

        End Try

    End Sub
    ''' <summary>
    ''' Eight values by position, in the column order created by CreateProjectRequirements, with
    ''' clmPassword last.
    ''' </summary>
    Public Function tblProject_Insert(ID As Integer,
                                      clmTitle As String,
                                      clmPreview() As Byte,
                                      clmBack() As Byte,
                                      clmTemplate As String,
                                      clmColor As String,
                                      clmBackColor As String, clmPassword As String) As String
        GetDataRowByID(dtProject, Adapter7, ID)
        dtProject.Rows.Add(ID,
                             clmTitle,
                             clmPreview,
                             clmBack,
                             clmTemplate,
                             clmColor,
                             clmBackColor, clmPassword)
        SaveData(dtProject, Adapter7)
    End Function
    ''' <summary>
    ''' All eight columns are overwritten, including clmPassword, so a title change must pass the
    ''' existing password back in.
    ''' </summary>
    Public Function tblProject_Update(ID As Integer,
                                    clmTitle As String,
                                      clmPreview() As Byte,
                                      clmBack() As Byte,
                                      clmTemplate As String,
                                      clmColor As String,
                                      clmBackColor As String, clmPassword As String) As String
        GetDataRowByID(dtProject, Adapter7, ID)
        dtProject.Rows(0)("ID") = ID
        dtProject.Rows(0)("clmTitle") = clmTitle
        dtProject.Rows(0)("clmPreview") = clmPreview
        dtProject.Rows(0)("clmBack") = clmBack
        dtProject.Rows(0)("clmTemplate") = clmTemplate
        dtProject.Rows(0)("clmColor") = clmColor
        dtProject.Rows(0)("clmBackColor") = clmBackColor

        dtProject.Rows(0)("clmPassword") = clmPassword
        SaveData(dtProject, Adapter7)
    End Function
    Public Function tblProject_Delete(ID As Integer) As String
        GetDataRowByID(dtProject, Adapter7, ID)
        dtProject.Rows(0).Delete()
        SaveData(dtProject, Adapter7)
    End Function

    ''' <summary>
    ''' Forty values by position, in the column order of the CREATE TABLE statement for
    ''' tblProjectDetails; adding a column there means adding it here in the same place.
    ''' </summary>
    Public Function tblProjectDetails_Insert(ID As Integer,
                                             ProjectID As Integer,
                                             Preview As Byte(),
                                             AnnotaterType As Integer,
                                             BackColor As String,
                                             BackgroundImage As Byte(),
                                             BackgroundImageFlip As Integer,
                                             BackOpacity As Integer,
                                             BorderColor As String,
                                             BorderLine As Integer,
                                             BorderType As Integer,
                                             BorderWidth As Integer,
                                             ClipByCover As Boolean,
                                             Font As String,
                                             HorizontalSkew As Integer,
                                             IsCover As Boolean,
                                             IsMerge As Boolean,
                                             KeepRatio As Boolean,
                                             Locked As Boolean,
                                             Mask As String,
                                             Object_X As Integer,
                                             Object_Y As Integer,
                                             Object_H As Integer,
                                             Object_W As Integer,
                                             Radius As Integer,
                                             RotateAngle As Integer,
                                             SkipBuild As Boolean,
                                             Text As String,
                                             TextColor As String,
                                             TextMargin As String,
                                             TextOpacity As Integer,
                                             TextOutline As Integer,
                                             TextOutlineColor As String,
                                             TextOutlineLineJoin As Integer,
                                             TextOutlineOpacity As Integer,
                                             TextType As Integer,
                                             Title As String,
                                             VerticalSkew As Integer,
                                             Svg As String,
                                             SvgColor As String) As String
        GetDataRowByID(dtProjectDetails, Adapter8, ID)
        dtProjectDetails.Rows.Add(ID,
                             ProjectID,
                             Preview,
                             AnnotaterType,
                             BackColor,
                             BackgroundImage,
                             BackgroundImageFlip,
                             BackOpacity,
                             BorderColor,
                             BorderLine,
                             BorderType,
                             BorderWidth,
                             ClipByCover,
                             Font,
                             HorizontalSkew,
                             IsCover,
                             IsMerge,
                             KeepRatio,
                             Locked,
                             Mask,
                             Object_X,
                             Object_Y,
                             Object_H,
                             Object_W,
                             Radius,
                             RotateAngle,
                             SkipBuild,
                             Text,
                             TextColor,
                             TextMargin,
                             TextOpacity,
                             TextOutline,
                             TextOutlineColor,
                             TextOutlineLineJoin,
                             TextOutlineOpacity,
                             TextType,
                             Title,
                             VerticalSkew,
                             Svg,
                             SvgColor)
        SaveData(dtProjectDetails, Adapter8)
    End Function
    ''' <summary>
    ''' Every one of the 40 columns is reassigned from the arguments, so a layer move that changes
    ''' only Object_X and Object_Y still needs all other values passed back.
    ''' </summary>
    Public Function tblProjectDetails_Update(ID As Integer,
                                             ProjectID As Integer,
                                             Preview As Byte(),
                                             AnnotaterType As Integer,
                                             BackColor As String,
                                             BackgroundImage As Byte(),
                                             BackgroundImageFlip As Integer,
                                             BackOpacity As Integer,
                                             BorderColor As String,
                                             BorderLine As Integer,
                                             BorderType As Integer,
                                             BorderWidth As Integer,
                                             ClipByCover As Boolean,
                                             Font As String,
                                             HorizontalSkew As Integer,
                                             IsCover As Boolean,
                                             IsMerge As Boolean,
                                             KeepRatio As Boolean,
                                             Locked As Boolean,
                                             Mask As String,
                                             Object_X As Integer,
                                             Object_Y As Integer,
                                             Object_H As Integer,
                                             Object_W As Integer,
                                             Radius As Integer,
                                             RotateAngle As Integer,
                                             SkipBuild As Boolean,
                                             Text As String,
                                             TextColor As String,
                                             TextMargin As String,
                                             TextOpacity As Integer,
                                             TextOutline As Integer,
                                             TextOutlineColor As String,
                                             TextOutlineLineJoin As Integer,
                                             TextOutlineOpacity As Integer,
                                             TextType As Integer,
                                             Title As String,
                                             VerticalSkew As Integer,
                                             Svg As String,
                                             SvgColor As String) As String
        GetDataRowByID(dtProjectDetails, Adapter8, ID)
        dtProjectDetails.Rows(0)("ID") = ID
        dtProjectDetails.Rows(0)("ProjectID") = ProjectID
        dtProjectDetails.Rows(0)("Preview") = Preview
        dtProjectDetails.Rows(0)("AnnotaterType") = AnnotaterType
        dtProjectDetails.Rows(0)("BackColor") = BackColor
        dtProjectDetails.Rows(0)("BackgroundImage") = BackgroundImage
        dtProjectDetails.Rows(0)("BackgroundImageFlip") = BackgroundImageFlip
        dtProjectDetails.Rows(0)("BackOpacity") = BackOpacity
        dtProjectDetails.Rows(0)("BorderColor") = BorderColor
        dtProjectDetails.Rows(0)("BorderLine") = BorderLine
        dtProjectDetails.Rows(0)("BorderType") = BorderType
        dtProjectDetails.Rows(0)("BorderWidth") = BorderWidth
        dtProjectDetails.Rows(0)("ClipByCover") = ClipByCover
        dtProjectDetails.Rows(0)("Font") = Font
        dtProjectDetails.Rows(0)("HorizontalSkew") = HorizontalSkew
        dtProjectDetails.Rows(0)("IsCover") = IsCover
        dtProjectDetails.Rows(0)("IsMerge") = IsMerge
        dtProjectDetails.Rows(0)("KeepRatio") = KeepRatio
        dtProjectDetails.Rows(0)("Locked") = Locked
        dtProjectDetails.Rows(0)("Mask") = Mask
        dtProjectDetails.Rows(0)("Object_X") = Object_X
        dtProjectDetails.Rows(0)("Object_Y") = Object_Y
        dtProjectDetails.Rows(0)("Object_H") = Object_H
        dtProjectDetails.Rows(0)("Object_W") = Object_W
        dtProjectDetails.Rows(0)("Radius") = Radius
        dtProjectDetails.Rows(0)("RotateAngle") = RotateAngle
        dtProjectDetails.Rows(0)("SkipBuild") = SkipBuild
        dtProjectDetails.Rows(0)("Text") = Text
        dtProjectDetails.Rows(0)("TextColor") = TextColor
        dtProjectDetails.Rows(0)("TextMargin") = TextMargin
        dtProjectDetails.Rows(0)("TextOpacity") = TextOpacity
        dtProjectDetails.Rows(0)("TextOutline") = TextOutline
        dtProjectDetails.Rows(0)("TextOutlineColor") = TextOutlineColor
        dtProjectDetails.Rows(0)("TextOutlineLineJoin") = TextOutlineLineJoin
        dtProjectDetails.Rows(0)("TextOutlineOpacity") = TextOutlineOpacity
        dtProjectDetails.Rows(0)("TextType") = TextType
        dtProjectDetails.Rows(0)("Title") = Title
        dtProjectDetails.Rows(0)("VerticalSkew") = VerticalSkew
        dtProjectDetails.Rows(0)("Svg") = Svg
        dtProjectDetails.Rows(0)("SvgColor") = SvgColor
        SaveData(dtProjectDetails, Adapter8)
    End Function
    ''' <summary>
    ''' Removes one layer row; tblProjectDetails_DeleteByPoject removes all rows of a project at
    ''' once.
    ''' </summary>
    Public Function tblProjectDetails_Delete(ID As Integer) As String
        GetDataRowByID(dtProjectDetails, Adapter8, ID)
        dtProjectDetails.Rows(0).Delete()
        SaveData(dtProjectDetails, Adapter8)
    End Function
    ''' <summary>
    ''' _ProjectID is an Integer, so the filter is always a plain number such as ProjectID=3,
    ''' deleting every detail row of project 3 in one statement.
    ''' </summary>
    Public Function tblProjectDetails_DeleteByPoject(_ProjectID As Integer) As String
        Dim sqliteCommand As New SQLiteCommand("Delete From tblProjectDetails Where ProjectID=" & _ProjectID, Connection)
        OpenConnection()
        sqliteCommand.ExecuteNonQuery()
        sqliteCommand.Dispose()
        ' The connection stays open after the delete, as with the other batch statements.
        OpenConnection()
    End Function


    ''' <summary>
    ''' Shared results of the last GetIconMerge or GetSVG call: both methods reset these first and
    ''' set them only when the decoded content starts with "&lt;", so callers must read them right
    ''' after the call and before any other call overwrites them.
    ''' </summary>
    Public IsMergeSvg As Boolean
    Public MergeSvgS As String = ""
    ''' <summary>
    ''' Tries clmSvg as a base64 image first and returns it when FromBase64 gives an image.
    ''' Otherwise, when clmData is not blank, it decrypts clmData with MyHardWareID, a dash and
    ''' clmSerial to get a key, then decrypts clmSvg with that key; with a blank clmData, clmSvg is
    ''' used as stored.
    ''' </summary>
    Public Function GetIconMerge(_ID As Integer) As Image
        ' The item is loaded before the Try, so an exception while loading the row reaches the
        ' caller instead of becoming Nothing.
        Dim _SingleItem As New SingleItem_IconMerge(_ID)
        IsMergeSvg = False
        MergeSvgS = ""
        Try
            Dim _Icon As Image = Nothing
            _Icon = FromBase64(_SingleItem.clmSvg)
            If _Icon Is Nothing Then
                Dim _Key As String = ""
                Dim _NormalSvg As String = ""
                If _SingleItem.clmData.ToString <> "" Then
                    _Key = Security._O_Security.DecryptTextU(_SingleItem.clmData, MyHardWareID & "-" & _SingleItem.clmSerial)
                    _NormalSvg = Security._O_Security.DecryptTextU(_SingleItem.clmSvg, _Key)
                Else
                    _NormalSvg = _SingleItem.clmSvg
                End If
                ' Text starting with "<" is treated as SVG markup, kept in MergeSvgS and rendered
                ' at 512; anything else is tried once more as base64 image data.
                If _NormalSvg.StartsWith("<") Then
                    IsMergeSvg = True
                    MergeSvgS = _NormalSvg
                    ' The flags are set before rendering, so if ConvertSvgPng throws, the Catch
                    ' returns Nothing while IsMergeSvg stays True.
                    Return ConvertSvgPng(_NormalSvg, 512)
                Else
                    _Icon = FromBase64(_NormalSvg)
                    Return _Icon
                End If
            Else
                Return _Icon
            End If
        Catch
            ' Any failure while decoding, decrypting or rendering ends here, and the caller gets
            ' Nothing instead of an exception.
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Follows the same decode and decrypt path as GetIconMerge but returns the SVG markup itself;
    ''' content that is a base64 image, non-markup text or an error all give an empty string.
    ''' </summary>
    Public Function GetSVG(_ID As Integer) As String
        Dim _SingleItem As New SingleItem_IconMerge(_ID)
        IsMergeSvg = False
        MergeSvgS = ""
        Try
            Dim _Icon As Image = Nothing
            _Icon = FromBase64(_SingleItem.clmSvg)
            If _Icon Is Nothing Then
                Dim _Key As String = ""
                Dim _NormalSvg As String = ""
                If _SingleItem.clmData.ToString <> "" Then
                    _Key = Security._O_Security.DecryptTextU(_SingleItem.clmData, MyHardWareID & "-" & _SingleItem.clmSerial)
                    _NormalSvg = Security._O_Security.DecryptTextU(_SingleItem.clmSvg, _Key)
                Else
                    _NormalSvg = _SingleItem.clmSvg
                End If
                ' Only markup sets the shared flags; when the stored content is an image,
                ' IsMergeSvg stays False and MergeSvgS stays empty.
                If _NormalSvg.StartsWith("<") Then
                    IsMergeSvg = True
                    MergeSvgS = _NormalSvg
                    Return _NormalSvg
                Else
                    Return ""
                End If
            Else
                Return ""
            End If
        Catch
            Return ""
        End Try
    End Function
    ''' <summary>
    ''' Checks a value not yet in the database: True when it does not decode as a base64 image and
    ''' decrypting it with the pack key gives non-blank text; a value that is already an image,
    ''' decrypts to blank, or fails to decrypt gives False.
    ''' </summary>
    Public Function GetIconMergeOutsideDbPass(_Image As String) As Boolean
        Try
            Dim _Icon As Image = Nothing
            _Icon = FromBase64(_Image)
            If _Icon Is Nothing Then
                Dim _NormalSvg As String = Security._O_Security.DecryptTextU(_Image, "PACK_KEY_PLACEHOLDER")
                ' A decrypted text starting with "<" is never blank, so markup always returns
                ' True; non-markup text returns True only when it is not blank after trimming.
                If _NormalSvg.StartsWith("<") = True Then
                    If _NormalSvg.Trim <> "" Then
                        Return True
                    End If
                Else
                    If _NormalSvg.Trim <> "" Then
                        Return True
                    End If
                    Return False
                End If
            Else
                Return False
            End If
        Catch
            ' Errors from FromBase64 or DecryptTextU are reported as False rather than thrown.
            Return False
        End Try

    End Function
#End Region
End Module
End Namespace
