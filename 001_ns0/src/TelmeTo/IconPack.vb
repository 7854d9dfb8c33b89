' IconPack loads an icon pack stored as an SQLite file. It reads the single pack row from tblPacks
' and the icon rows into the Icons table. The path constructor opens the file, records Path, fills
' icon details from tblIconDetails, and sets HasPass and IsValid. Load reads the file again from
' the stored Path and fills Icons from tblIcons. If a query fails, the user sees a message box.
Imports System.Data.SQLite
Imports DevExpress.XtraEditors


Namespace TelmeTo
''' <summary>
''' icon package, contains .idf = sqlite file inside
''' </summary>
Public Class IconPack
    Implements IDisposable

    Public Property Path As String = String.Empty
    Public Property Pack As DataRow = Nothing
    Public Property Icons As New DataTable
    Public Property HasPass As Boolean = False
    Public Property IsValid As Boolean = False
    Public Property HDID As String = ""
    Public Property SerialNumber As String = ""



    Public Sub New()
    End Sub

    ''' <summary>
    ''' The connection is never opened here, because SQLiteDataAdapter.Fill opens and closes a
    ''' closed connection by itself. If tblPacks has no rows, Rows(0) throws and the inner Catch
    ''' runs. That Catch sets IsValid to False and shows the message. The outer Catch swallows
    ''' anything the inner handler throws.
    ''' </summary>
    Public Sub New(_mPath As String)
        Try
            Try
                Dim cnn As New SQLiteConnection("Data Source=" & _mPath & ";Version=3")

                '################### Pack Section ###################
                Dim _da As New SQLiteDataAdapter("Select * From tblPacks", cnn)
                Dim _Dt As New DataTable
                _da.Fill(_Dt)
                Pack = _Dt.Rows(0)
                Path = _mPath


                'icon details
                _da = New SQLiteDataAdapter("Select * From tblIconDetails", cnn)
                _da.Fill(Icons)

                ' HasPass is True only for an SVG pack whose first icon's clmNormal text lacks
                ' "-color". Take an SVG pack whose first clmNormal holds "...-color...": HasPass
                ' is False. A pack that is not SVG always gets False.
                If _Dt.Rows(0)("clmIsSvg") = True Then
                    ' not good in all svg packs ! 
                    If Icons.Rows(0)("clmNormal").ToString.Contains("-color") Then
                        HasPass = False
                    Else
                        HasPass = True
                    End If
                Else
                    HasPass = False 'not svg 
                End If

                IsValid = True

            Catch
                IsValid = False
                XtraMessageBox.Show("Invalid file format. Please download the icon packs from TelvaLin Website and then try again.")
            End Try
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Load needs Path to be set first, so it is meant for an object built by the path constructor
    ''' or given a Path afterwards. It fills the same Icons table that the constructor filled.
    ''' </summary>
    Public Sub Load()
        Try
            Dim cnn As New SQLiteConnection("Data Source=" & Path & ";Version=3")

            '################### Pack Section ###################
            Dim _da As New SQLiteDataAdapter("Select * From tblPacks", cnn)
            Dim _Dt As New DataTable
            _da.Fill(_Dt)
            Pack = _Dt.Rows(0)

            'Svg icons
            _da = New SQLiteDataAdapter("Select * From tblIcons", cnn)
            _da.Fill(Icons)

        Catch
            XtraMessageBox.Show("Invalid file format. Please download the icon packs from TelvaLin Website and then try again.")
        End Try
    End Sub

    Private disposedValue As Boolean ' To detect redundant calls

    ' IDisposable
    Protected Overridable Sub Dispose(disposing As Boolean)
        If Not Me.disposedValue Then
            If disposing Then
            End If
        End If
        Me.disposedValue = True
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Put cleanup code in Dispose(disposing As Boolean) above.
        Dispose(True)
    End Sub
End Class
End Namespace
