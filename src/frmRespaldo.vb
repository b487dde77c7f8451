' Backs up and restores the program's SQL Server Compact database, which lives in the user's
' application-data folder. Two browse buttons fill text boxes with a target folder and a source
' file, and the two action buttons read only those text boxes. Backup copies the live database
' into the chosen folder under a timestamped name. Import first opens the chosen file with the
' fixed encrypted-connection settings and reads its usuarios table. After the user confirms, it
' copies the file over a temporary file beside the live database.
Imports System.IO
Imports System.Data.SqlServerCe
Public Class frmRespaldo

    Private Sub btnSectImporta_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSectImporta.Click
        If OpenFileDialog1.ShowDialog() = DialogResult.OK Then
            txtRutaImporta.Text = OpenFileDialog1.FileName
        End If

    End Sub

    Private Sub btnSelectRespaldo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelectRespaldo.Click
        If FolderBrowserDialog1.ShowDialog() = DialogResult.OK Then
            txtRutaRespalda.Text = FolderBrowserDialog1.SelectedPath
        End If
    End Sub

    Private Sub btnRespaldar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRespaldar.Click
        If txtRutaRespalda.Text <> "" Then
            Dim enorigen As String
            Dim ennuevo As String
            Try
                enorigen = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\bdpventres.sdf"
                ' The pattern uses only digits and dashes, so the name is valid on the file
                ' system. Backups made in different seconds get distinct names, while a second
                ' backup within the same second targets an existing name.
                Dim fecha As String = DateTime.Now.ToString("dd-MM-yyyy-HH-mm-ss")
                ennuevo = txtRutaRespalda.Text & "\Respaldo" & fecha & ".sdf"
                ' CopyFile without the overwrite flag throws if the target exists or the folder is
                ' unreachable, which lands in the Catch below.
                My.Computer.FileSystem.CopyFile(enorigen, ennuevo)
                MessageBox.Show("Respaldo correcto ha sido guardado como Respaldo" & fecha)
                txtRutaRespalda.Text = ""
            Catch ex As Exception
                MessageBox.Show("Error,Verifique ruta seleccionada antes de continuar")
            End Try
        Else
            MessageBox.Show("Seleccione una ruta donde se guardará el respaldo")
        End If

    End Sub

    Private Sub btnImportar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnImportar.Click
        Dim Verificador As Boolean = False
        Dim restaurada = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\bdpventresTmp.sdf"
        Dim archivoRespaldo As String = txtRutaImporta.Text

        ' The extension check is case-sensitive, so a file ending in ".SDF" is rejected here.
        If archivoRespaldo <> "" And Path.GetExtension(archivoRespaldo) = ".sdf" Then
            Try
                ' Opening with this password and querying usuarios checks that the file is a
                ' database of this program, not just any .sdf file.
                Dim connectBackup As SqlCeConnection = New SqlCeConnection("Data Source=" & archivoRespaldo & "; Encrypt Database=True; File Mode=Read Write;Persist Security Info=False;   Password=<database-password>")
                Dim dtUsuarios As New DataTable
                Dim Da As New SqlCeDataAdapter("select * FROM usuarios", connectBackup)
                Da.Fill(dtUsuarios)
                connectBackup.Close()
                ' If the usuarios table exists but has no rows, Verificador stays False and the
                ' method ends without any message.
                If (dtUsuarios.Rows.Count > 0) Then
                    Verificador = True
                End If
            Catch ex As Exception
                Verificador = False
                MessageBox.Show("Error,La data seleccionada no es la respaldada. Verifique antes de continuar")
            End Try

            If Verificador Then
                Try
                    Dim vAnswer As MsgBoxResult = MessageBox.Show("¿Está seguro que desea reemplazar datos ?", "Sistema", MessageBoxButtons.OKCancel, MessageBoxIcon.Asterisk)
                    If vAnswer = MsgBoxResult.Ok Then
                        ' The old temporary copy is deleted first because CopyFile below does not
                        ' overwrite and would throw.
                        If My.Computer.FileSystem.FileExists(restaurada) Then
                            My.Computer.FileSystem.DeleteFile(restaurada)
                        End If
                        My.Computer.FileSystem.CopyFile(archivoRespaldo, restaurada)
                        MessageBox.Show("Se ha remplazado correctamente los datos, recuerde volver a ingresar con los usuarios creados del nuevo reemplazo. Los cambios serán reflejados en el nuevo inicio de sesión")
                        txtRutaImporta.Text = ""
                    Else
                        ' User clicked Cancel
                        MessageBox.Show("Se canceló operación")
                        txtRutaImporta.Text = ""
                    End If
                Catch ex As Exception
                    MessageBox.Show("Error,Verifique ruta seleccionada antes de continuar")
                End Try
            End If

        Else
            MessageBox.Show("Error, archivo incorrecto, seleccione un archivo correcto y luego continúe")
        End If
    End Sub

    Private Sub OpenFileDialog1_FileOk(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles OpenFileDialog1.FileOk

    End Sub
End Class
