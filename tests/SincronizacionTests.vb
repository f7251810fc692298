Imports System.Reflection

''' <summary>
''' Tests in the "Interfaz" collection never run in parallel with each other under xUnit. They drive
''' the same shared forms and databases, so this serial order is needed.
''' </summary>
<Collection("Interfaz")>
Public Class SincronizacionTests

    ''' <summary>Login, Transacciones, and a tap on the picture: the connection and the version.</summary>
    Private Shared Sub Conectar()
        Entrar()
        Formas.Login.ButtonTransacciones.PerformClick()
        ' PictureBox has no PerformClick, and Control.OnClick is protected. Reflection raises the
        ' click on PictureBox1 directly, which lets the connection and version check run without a
        ' real mouse event.
        GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Formas.Transacciones.PictureBox1, {EventArgs.Empty})
    End Sub

    ''' <summary>What the form shows in its result box (its timer copies it there each second).</summary>
    Private Shared Function Respuesta() As String
        ' Reads the private "respuesta" field itself rather than the text box. The assertions then
        ' see the current value without waiting for the timer to copy it over.
        Return CStr(GetType(LANVEVIK.Transacciones).GetField("respuesta", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(Formas.Transacciones))
    End Function

    Private Shared Function Filas(ByVal archivo As String, ByVal consulta As String) As IEnumerable(Of String)
        ' Takes column 0 of every row as text. The assertions compare these with arrays as ordered
        ' sequences, so queries with more than one row use ORDER BY 1.
        Return Sql(archivo, consulta).Rows.Cast(Of DataRow).Select(Function(r) r(0).ToString)
    End Function

    <Fact>
    Public Sub Conectar_y_descargar_abre_los_modulos_con_los_registros_y_los_datos_del_dispositivo()
        Reiniciar()
        ' The server is stopped in Finally, so a failed assertion inside Ui still shuts it down
        ' before the next test starts.
        Dim servidor = Entorno.Servidor()
        Try
            Ui(Sub()
                   Conectar()
                   ' The text must match exactly, accent included. Any change to the form's
                   ' message breaks this assertion.
                   Assert.Equal("Conección Establecida...", Respuesta)
                   Assert.False(Formas.Transacciones.PictureBox1.Visible)
                   Assert.True(Formas.Transacciones.Button4.Enabled)
                   Formas.Transacciones.Button4.PerformClick()
                   ' Each block is matched as one substring joined by CRLF. The section title and
                   ' its counters must therefore appear in this order, with no other lines between
                   ' them.
                   Assert.Contains("Responsables" & vbCrLf & "Insertados: 2" & vbCrLf & "Actualizados: 0" & vbCrLf & "Con errores: 0", Respuesta)
                   Assert.Contains("Transportista" & vbCrLf & "Insertados: 2", Respuesta)
                   Assert.Contains("Centros Beneficio" & vbCrLf & "Insertados: 1", Respuesta)
                   Assert.Contains("Maestro Personal" & vbCrLf & "Insertados: 2", Respuesta)
                   ' ButtonLANVEVIK stays disabled until MenuItem2 returns to Login. The enabled
                   ' checks after that click show what the download has turned on.
                   Assert.False(Formas.Login.ButtonLANVEVIK.Enabled)
                   Formas.Transacciones.MenuItem2.PerformClick()
                   Assert.True(Formas.Login.Visible)
                   Assert.True(Formas.Login.ButtonLANVEVIK.Enabled)
                   Assert.True(Formas.Login.ButtonPuestoControl.Enabled)
                   Formas.Login.ButtonLANVEVIK.PerformClick()
                   Formas.BaseLANVEVIK.ButtonNuevo.PerformClick()
                   ' TabPage2 is selected before the search, so ButtonBuscarTrans runs with that
                   ' tab active.
                   Formas.LANVEVIK_Principal.TabControl1.SelectedTab = Formas.LANVEVIK_Principal.TabPage2
                   Formas.LANVEVIK_Principal.ButtonBuscarTrans.PerformClick()
                   ' The grid's DataSource is cast to DataTable. Two rows are expected from the
                   ' downloaded data.
                   Assert.Equal(2, CType(Formas.Bucar_CBE.DataGrid1.DataSource, DataTable).Rows.Count)
               End Sub)
        Finally
            Detener(servidor)
        End Try
        ' These checks run after the server is stopped and outside Ui. SQL || joins device code
        ' and number into one value to compare, such as Dispositivo & "|01".
        Assert.Equal(Dispositivo & "|01", Valor(Transito, "SELECT CODIGO_PDA || '|' || NUM_PDA FROM T_VALIDAR_PDA"))
        Assert.Equal("L024010040", Valor(Transito, "SELECT T_RESERVA_CODIGO FROM T_RESERVA_CODIGO"))
        ' strftime('%d/%m/%Y') gives the same layout as .NET's "dd/MM/yyyy", so the stored
        ' download date can be compared with today as text.
        Assert.Equal(Date.Today.ToString("dd/MM/yyyy"), Valor(Pda, "SELECT strftime('%d/%m/%Y', FECHA_DESCARGA) FROM FECHA_DESCARGA"))
        Assert.Equal({"CB001"}, Filas(Pda, "SELECT CODI_CBEN_CBE FROM CENTRO_BENEFICIO_PADRON"))
        Assert.Equal({"AG001"}, Filas(Transito, "SELECT CODI_AGEN_TAN FROM AGENTES_NOTIFICANTES"))
        Assert.Equal({"4499|MARIO TORRES LUNA", "4500|ROSA QUISPE MAMANI"}, Filas(Transito, "SELECT CODI_EMPL_PER || '|' || NOMB_CORT_PER FROM MAESTRO_PERSONAL ORDER BY 1"))
        ' Mensajes(1) is the second recorded message. It must carry the download URL with s=024, a
        ' fixed f date and this device as i.
        Assert.Contains("cstidescarga.jsp?s=024&f=01/01/2011&i=" & Dispositivo, Mensajes(1))
    End Sub

    <Fact>
    Public Sub Con_una_version_mas_nueva_en_el_servidor_inicia_el_Actualizador_y_cierra_el_programa()
        Reiniciar()
        Dim registro = Path.Combine(Carpeta, "actualizador.log")
        ' The old log is removed first, so only a run started by this test can make the wait below
        ' succeed.
        File.Delete(registro)
        ' The setup callback writes version.txt before the server starts. The server therefore
        ' offers "2.0|LANVEVIK" as its version.
        Dim servidor = Entorno.Servidor(Sub() File.WriteAllText(Path.Combine(DatosServidor, "version.txt"), "2.0|LANVEVIK"))
        ' Under Mono, CloseMainWindow on the program's own process sends it SIGTERM; caught here,
        ' it shows that the program asked to close instead of ending the test run.
        Using cierre As New Mono.Unix.UnixSignal(Mono.Unix.Native.Signum.SIGTERM)
            Try
                Ui(Sub()
                       Conectar()
                       Assert.False(Formas.Transacciones.Visible)
                       Assert.True(Formas.Login.Visible)
                   End Sub)
            Finally
                Detener(servidor)
            End Try
            ' IsSet is read after Ui returns and the server stops. It shows whether SIGTERM
            ' arrived at any point during the connection.
            Assert.True(cierre.IsSet)
        End Using
        Dim limite = Date.Now.AddSeconds(15)
        ' Waits in 100 ms steps until the log exists and is not empty, or until 15 seconds pass.
        ' If the limit is reached, the assertion below fails on the missing or empty file.
        While Not (File.Exists(registro) AndAlso File.ReadAllText(registro) <> "") AndAlso Date.Now < limite
            Threading.Thread.Sleep(100)
        End While
        ' The log must hold exactly this one line, with no extra lines.
        Assert.Equal({"Actualizador iniciado: LANVEVIK"}, File.ReadAllLines(registro))
    End Sub

    <Fact>
    Public Sub Una_segunda_descarga_actualiza_lo_conocido_y_la_reserva_conserva_la_secuencia_mayor()
        Reiniciar()
        ' A fresh download sets the reserve to L024010040, as the first test shows. Raising the
        ' local value to L024010090 first tests that the larger value survives.
        Sql(Transito, "UPDATE T_RESERVA_CODIGO SET T_RESERVA_CODIGO = 'L024010090'")
        Dim servidor = Entorno.Servidor()
        Try
            Ui(Sub()
                   Conectar()
                   Formas.Transacciones.Button4.PerformClick()
               End Sub)
        Finally
            Detener(servidor)
        End Try
        ' The registry changed on the server: a holder's name, a carrier's plate, a slaughterhouse's address.
        servidor = Entorno.Servidor(Sub()
                                        ' Each array holds a file name, the old text and the new
                                        ' text. String.Replace changes every occurrence of the old
                                        ' text in that server file.
                                        For Each cambio In {({"responsables.txt", "JUAN PEREZ QUISPE", "JUAN ALBERTO PEREZ QUISPE"}), ({"transportistas.txt", "ABC-123", "ABC-999"}), ({"centros.txt", "NICOLAS AYLLON 1234", "NICOLAS AYLLON 2000"})}
                                            Dim archivo = Path.Combine(DatosServidor, cambio(0))
                                            File.WriteAllText(archivo, File.ReadAllText(archivo).Replace(cambio(1), cambio(2)))
                                        Next
                                    End Sub)
        Try
            Ui(Sub()
                   ' No new Conectar call is made. The form opened in the first Ui block is reused
                   ' against the restarted server.
                   Formas.Transacciones.Button4.PerformClick()
                   ' The counts match the first test's inserts (2, 2 and 1). Every record now
                   ' counts as updated and none as inserted.
                   Assert.Contains("Responsables" & vbCrLf & "Insertados: 0" & vbCrLf & "Actualizados: 2", Respuesta)
                   Assert.Contains("Transportista" & vbCrLf & "Insertados: 0" & vbCrLf & "Actualizados: 2", Respuesta)
                   Assert.Contains("Centros Beneficio" & vbCrLf & "Insertados: 0" & vbCrLf & "Actualizados: 1", Respuesta)
               End Sub)
        Finally
            Detener(servidor)
        End Try
        Assert.Equal({"AGROPECUARIA SAN JUAN SAC", "JUAN ALBERTO PEREZ QUISPE"}, Filas(Pda, "SELECT NOMB_PERS_RES FROM DEFENSA_TRANSITO_RESPONSABLE ORDER BY 1"))
        Assert.Equal({"ABC-999", "DEF-456"}, Filas(Pda, "SELECT PLACA_VEHICULO FROM VEHICULOS_AGRARIOS_REGISTRO ORDER BY 1"))
        ' The stored address keeps its "AV. " prefix. Only the number text changed on the server.
        Assert.Equal({"AV. NICOLAS AYLLON 2000"}, Filas(Pda, "SELECT LOCA_CBEN_CBE FROM CENTRO_BENEFICIO_PADRON"))
        ' The reserve is still L024010090 after two downloads, not the server's lower sequence.
        Assert.Equal("L024010090", Valor(Transito, "SELECT T_RESERVA_CODIGO FROM T_RESERVA_CODIGO"))
    End Sub

    <Fact>
    Public Sub Un_dispositivo_desconocido_no_recibe_datos_del_PDA_y_sigue_sin_acceso()
        Reiniciar()
        ' dispositivos.txt is replaced by one line in the same id|number|reserve layout. Its id
        ' differs from Dispositivo.
        Dim servidor = Entorno.Servidor(Sub() File.WriteAllText(Path.Combine(DatosServidor, "dispositivos.txt"), "0A0B0C0D00010002000300FFEEDDCCBBAA99|02|L011010000" & vbLf))
        Try
            Ui(Sub()
                   Conectar()
                   Formas.Transacciones.Button4.PerformClick()
                   Formas.Transacciones.MenuItem2.PerformClick()
                   Assert.False(Formas.Login.ButtonLANVEVIK.Enabled)
               End Sub)
        Finally
            Detener(servidor)
        End Try
        ' "|" means both columns hold empty strings, since a NULL column would make SQLite's ||
        ' result NULL.
        Assert.Equal("|", Valor(Transito, "SELECT CODIGO_PDA || '|' || NUM_PDA FROM T_VALIDAR_PDA"))
        ' The reserve keeps the value L024010000, unlike the L024010040 that the first test
        ' receives.
        Assert.Equal("L024010000", Valor(Transito, "SELECT T_RESERVA_CODIGO FROM T_RESERVA_CODIGO"))
        Assert.Contains("Descargue los datos en Transacciones", Mensajes.Last)
    End Sub

    <Fact>
    Public Sub Enviar_datos_sube_los_LANVEVIK_y_los_registros_del_dispositivo_con_su_reserva()
        Reiniciar()
        Validado()
        Certificado("L024010041", "A")
        Sql(Transito, "UPDATE T_RESERVA_CODIGO SET T_RESERVA_CODIGO = 'L024010041'")
        Sql(Transito, "INSERT INTO DEFENSA_PRECINTO VALUES ('024', 'L024010041', 'P-100', '1'), ('024', 'L024010041', 'P-101', '1')")
        Sql(Transito, "INSERT INTO DEFENSA_TRANSITO_ANIMAL (CODI_SEDE_SED, NUME_LANVEVIK_TRA, NSECUENCIAL, ESPE_ANIM_ANI, RAZA_ANIM_RAZ, SEXO, NCANTIDAD, IDENTIFICACION_INDIVIDUAL, CODIGO_PAIS_ORIGEN, PDA) VALUES ('024', 'L024010041', 1, '01', '0101', 'H', 1, 'PE-001', '4005', '1')")
        ' The two responsible rows differ in the seventh column ('1' versus '2'). Only the '1' row
        ' appears in the upload checked below.
        Sql(Pda, "INSERT INTO DEFENSA_TRANSITO_RESPONSABLE VALUES ('04', 'GANADERA LOS ANDES SAC', '20555666777', '', '', '', '1', 'C'), ('01', 'JUAN PEREZ QUISPE', '40123456', 'PEREZ', 'QUISPE', 'JUAN', '2', 'P')")
        Sql(Pda, "INSERT INTO VEHICULOS_AGRARIOS_REGISTRO VALUES ('ROJAS', 'DIAZ', 'CARLOS', 'N', 'CARLOS ROJAS DIAZ', '01', '41234567', 'Q41234567', 'ABC-123', '', '1', '1')")
        Dim servidor = Entorno.Servidor()
        Try
            Ui(Sub()
                   Conectar()
                   Formas.Transacciones.Button2.PerformClick()
                   ' Sections are matched as one substring, so their order and the CRLF between
                   ' them are fixed.
                   Assert.Contains("tab_lanvevik: 1 registros" & vbCrLf & "tab_precintos: 2 registros" & vbCrLf & "tab_lanvevik_animal: 1 registros" & vbCrLf & "tab_lanvevik_productos: 0 registros" & vbCrLf & "tab_responsable: 1 registros" & vbCrLf & "tab_transportista: 1 registros", Respuesta)
               End Sub)
        Finally
            Detener(servidor)
        End Try
        ' Reads one uploaded section from DatosServidor/cargas as lines. Each record is one
        ' pipe-separated line.
        Dim cargado = Function(seccion As String) File.ReadAllLines(Path.Combine(DatosServidor, "cargas", seccion & ".txt"))
        Assert.StartsWith("024|L024010041|", cargado("tab_lanvevik").Single)
        Assert.Contains("|JUAN PEREZ QUISPE|P|40123456|CARLOS ROJAS DIAZ|", cargado("tab_lanvevik").Single)
        Assert.Equal({"024|L024010041|P-100|1", "024|L024010041|P-101|1"}, cargado("tab_precintos"))
        Assert.StartsWith("024|L024010041|1|01|1|0101|H|", cargado("tab_lanvevik_animal").Single)
        Assert.Equal("04|GANADERA LOS ANDES SAC|20555666777||||1|C", cargado("tab_responsable").Single)
        Assert.Equal("ROJAS|DIAZ|CARLOS|N|CARLOS ROJAS DIAZ|01|41234567|Q41234567|ABC-123||1|1", cargado("tab_transportista").Single)
        ' The server's device entry now ends with the reserve that was sent, making three fields
        ' instead of two.
        Assert.Equal(Dispositivo & "|01|L024010041", File.ReadAllText(Path.Combine(DatosServidor, "dispositivos.txt")).Trim)
    End Sub

    <Fact>
    Public Sub Limpiar_PDA_vacia_los_LANVEVIK_solo_tras_confirmar()
        Reiniciar()
        Validado()
        Certificado("L024010041", "A")
        Sql(Transito, "INSERT INTO DEFENSA_PRECINTO VALUES ('024', 'L024010041', 'P-100', '1')")
        Sql(Transito, "INSERT INTO DEFENSA_TRANSITO_PRODUCTOS VALUES ('024', 'L024010041', '101', 20, '1')")
        Sql(Transito, "INSERT INTO DEFENSA_TRANSITO_ANIMAL (CODI_SEDE_SED, NUME_LANVEVIK_TRA, NSECUENCIAL, PDA) VALUES ('024', 'L024010041', 1, '1')")
        ' The four counts are joined as text, so "1111" means one row in each table. This only
        ' works while each count is a single digit.
        Dim cuenta = "SELECT (SELECT COUNT(*) FROM DEFENSA_TRANSITO) || (SELECT COUNT(*) FROM DEFENSA_PRECINTO) || (SELECT COUNT(*) FROM DEFENSA_TRANSITO_ANIMAL) || (SELECT COUNT(*) FROM DEFENSA_TRANSITO_PRODUCTOS)"
        Ui(Sub()
               Entrar()
               Formas.Login.ButtonTransacciones.PerformClick()
               ' Cancel is queued before the click, so the first clean-up gets that answer and the
               ' counts stay at 1111.
               Respuestas.Enqueue(DialogResult.Cancel)
               Formas.Transacciones.Btn_limpiarPDA.PerformClick()
           End Sub)
        Assert.Equal("1111", Valor(Transito, cuenta))
        ' Nothing is queued for this second click. After it, all four tables are empty.
        Ui(Sub() Formas.Transacciones.Btn_limpiarPDA.PerformClick())
        Assert.Equal("0000", Valor(Transito, cuenta))
        Assert.Equal("Los registros se eliminaron correctamente ...", Mensajes.Last)
    End Sub

End Class
