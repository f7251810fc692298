' Replacement for the central server that LANVEVIK's Transacciones talks to, which cannot be had
' here. It answers the three addresses the program calls, on 127.0.0.1 and the port of its
' setting, from plain data files in its data folder (its first argument, or datos beside it):
'   versionpda.jsp     the version in version.txt
'   csticargar.jsp     stores the uploaded sections in cargas/<section>.txt, keeps c as the
'                      device's reserve code and answers what it stored
'   cstidescarga.jsp   the registries of sede s and, for a device in dispositivos.txt only,
'                      its PDA data: code, number, reserve code and today's date
' Files hold one row a line, fields separated by "|".
Module Servidor

    Dim carpeta As String

    ''' <summary>The registries in the order the download sends them, and the field that holds the sede where a registry is kept per sede.</summary>
    ReadOnly registros As String(,) = {{"responsables", ""}, {"transportistas", ""}, {"centros", "1"}, {"agentes", "1"}, {"agentes_personal", "0"}, {"personal", ""}}

    Sub Main(ByVal args() As String)
        carpeta = If(args.Length > 0, args(0), Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "datos"))
        Directory.CreateDirectory(Path.Combine(carpeta, "cargas"))
        Dim oyente As New Net.HttpListener
        oyente.Prefixes.Add("http://127.0.0.1:" & Configuration.ConfigurationManager.AppSettings("Puerto") & "/pda/")
        oyente.Start()
        Console.WriteLine("Servidor central en " & oyente.Prefixes.First & ", datos en " & carpeta)
        Do
            Dim contexto As Net.HttpListenerContext = oyente.GetContext()
            Dim respuesta As String
            Try
                Dim consulta = contexto.Request.QueryString
                Select Case contexto.Request.Url.AbsolutePath.ToLowerInvariant
                    Case "/pda/versionpda.jsp"
                        respuesta = File.ReadAllText(Path.Combine(carpeta, "version.txt")).Trim
                    Case "/pda/csticargar.jsp"
                        respuesta = cargar(New StreamReader(contexto.Request.InputStream).ReadToEnd)
                    Case "/pda/cstidescarga.jsp"
                        respuesta = descargar(consulta("s"), consulta("i"))
                    Case Else
                        contexto.Response.StatusCode = 404
                        respuesta = "No encontrado"
                End Select
            Catch ex As Exception
                contexto.Response.StatusCode = 500
                respuesta = ex.Message
            End Try
            Console.WriteLine(contexto.Request.HttpMethod & " " & contexto.Request.Url.PathAndQuery & " -> " & contexto.Response.StatusCode)
            Dim bytes = Text.Encoding.UTF8.GetBytes(respuesta)
            contexto.Response.ContentType = "text/plain; charset=utf-8"
            contexto.Response.OutputStream.Write(bytes, 0, bytes.Length)
            contexto.Response.Close()
        Loop
    End Sub

    Function filas(ByVal nombre As String) As List(Of String)
        Dim archivo = Path.Combine(carpeta, nombre & ".txt")
        If Not File.Exists(archivo) Then Return New List(Of String)
        Return File.ReadAllLines(archivo).Where(Function(l) l.Trim <> "").ToList
    End Function

    ''' <summary>
    ''' The body is t=...&amp;s=sede&amp;i=device&amp;c=reserve code, sent unencoded. Each section of t
    ''' starts with "&lt;name]"; its rows end in "]" and each field follows "}".
    ''' </summary>
    Function cargar(ByVal cuerpo As String) As String
        Dim campos As New Dictionary(Of String, String)
        For Each parte In cuerpo.Split("&"c)
            Dim igual = parte.IndexOf("="c)
            If igual > 0 Then campos(parte.Substring(0, igual)) = parte.Substring(igual + 1)
        Next
        Dim resumen As New List(Of String) From {"Sede " & campos("s") & ", dispositivo " & campos("i")}
        For Each seccion In campos("t").Split("<"c)
            Dim fin = seccion.IndexOf("]"c)
            If fin < 0 Then Continue For
            Dim recibidas = seccion.Substring(fin + 1).Split("]"c).Where(Function(f) f.StartsWith("}")).Select(Function(f) f.Substring(1).Replace("}", "|")).ToList
            File.AppendAllLines(Path.Combine(carpeta, "cargas", seccion.Substring(0, fin) & ".txt"), recibidas)
            resumen.Add(seccion.Substring(0, fin) & ": " & recibidas.Count & " registros")
        Next
        Dim dispositivos = filas("dispositivos")
        For n = 0 To dispositivos.Count - 1
            Dim datos = dispositivos(n).Split("|"c)
            If datos(0) = campos("i") Then
                datos(2) = campos("c").Trim
                dispositivos(n) = String.Join("|", datos)
            End If
        Next
        File.WriteAllLines(Path.Combine(carpeta, "dispositivos.txt"), dispositivos)
        Return String.Join("|", resumen)
    End Function

    ''' <summary>Sections split by "[", rows ended by "]", fields separated by "}".</summary>
    Function descargar(ByVal sede As String, ByVal dispositivo As String) As String
        Dim secciones As New List(Of String)
        For n = 0 To registros.GetLength(0) - 1
            Dim campo = registros(n, 1)
            secciones.Add(String.Concat(filas(registros(n, 0)).Where(Function(l) campo = "" OrElse l.Split("|"c)(CInt(campo)) = sede).Select(Function(l) l.Replace("|", "}") & "]")))
        Next
        Dim propio = filas("dispositivos").FirstOrDefault(Function(l) l.Split("|"c)(0) = dispositivo)
        secciones.Add(If(propio Is Nothing, "", propio.Replace("|", "}") & "}" & Date.Now.ToString("yyyy-MM-dd") & "]"))
        Return String.Join("[", secciones)
    End Function

End Module
