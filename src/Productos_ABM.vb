Imports Microsoft.Data.Odbc
Imports System.Drawing.Printing
Imports System.Drawing.Imaging
Imports System.IO
Imports System.Drawing.Drawing2D

Public Class Productos_ABM

    ''' <summary>
    ''' True while the form holds a product that already exists in the productos table, set after a
    ''' load or a successful save. It makes Guardar issue an UPDATE instead of an INSERT, and it
    ''' gates deleting and image upload.
    ''' </summary>
    Private vedicion As Boolean
    ''' <summary>
    ''' Dirty flag. Datos_TextChanged sets it. Load, save and inicializoCampos clear it. FormClosing
    ''' and menuNuevo read it to warn before unsaved edits are lost.
    ''' </summary>
    Private vedicion_data As Boolean
    ''' <summary>
    ''' The table and key names carry leading and trailing spaces because they are concatenated
    ''' straight into SQL text, as in "DELETE FROM" &amp; vtabla &amp; "WHERE".
    ''' </summary>
    Private vtabla As String = " productos "
    Private vcampo_id As String = " prod_id "
    Private vcampo_desc As String = " prod_desc "
    Private vtitulo As String = "Gestion de Productos"
    ''' <summary>
    ''' Base event name passed to the log routines. Guardar appends " - Modifica Stock" or " -
    ''' Modifica Precio" to a copy of it.
    ''' </summary>
    Private vlog As String = "Gestion de Productos"
    ''' <summary>
    ''' Stock as it was when the product was loaded or last saved. Guardar compares the stock box
    ''' against it to decide whether to write a productos_hist row, and records it as stock_ant.
    ''' </summary>
    Private vstock_orig As Double = 0
    ''' <summary>
    ''' Product code as loaded or last saved. The UPDATE uses it in its WHERE clause, so the user
    ''' can change tcod and the existing row is renamed rather than a new one inserted.
    ''' </summary>
    Private vcod_orig As String = ""
    Private unProducto As Productos_CLASS
    ''' <summary>
    ''' Answering No to the warning cancels the close and keeps the edits. With no pending edits the
    ''' close always proceeds.
    ''' </summary>
    Private Sub Productos_ABM_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If vedicion_data = True Then
            Dim result As MsgBoxResult = MessageBox.Show("NO SE HAN GUARDADO LOS CAMBIOS," & Chr(13) & _
                            " ¿Esta seguro que desea salir?", _
                                vsistema_nombre, MessageBoxButtons.YesNo, _
                                MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button2)
            If result = MsgBoxResult.No Then
                e.Cancel = True
            End If
        Else
            e.Cancel = False
        End If
    End Sub

    Private Sub Form1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Single quotes are swapped for an acute accent as the user types. This works form-wide
        ' because Load sets KeyPreview.
        If e.KeyChar = "'" Then
            e.KeyChar = "´"
        End If
        ' Enter is consumed and turned into a Tab, so it moves focus through the fields instead of
        ' triggering a default button. Escape closes the form, which still passes through the
        ' unsaved-changes prompt in FormClosing.
        If e.KeyChar = Chr(13) Then
            e.Handled = True
            SendKeys.Send("{TAB}")
        End If
        If e.KeyChar = Chr(27) Then
            e.Handled = True
            Me.Close()
        End If
    End Sub

    Private Sub Form1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' KeyPreview lets Form1_KeyPress see every key before the focused control does. The Enter,
        ' Escape and quote handling depends on it.
        Me.KeyPreview = True
        ' Draws the initial pie from the still-empty stock boxes, so both slices start at 0.
        Call graficoStock()
        Me.Text = vtitulo
        ltitulo.Text = vtitulo
        Me.lbarcod.Text = ""

        ' The subrubro combos are filled with parent id 0 here. crub_SelectedIndexChanged and
        ' crub2_SelectedIndexChanged refill them later with the chosen parent's id.
        LlenoCombo_IVA(civa)
        LlenoCombo_PROVEEDORES(cprov)
        LlenoCombo_RUBROS(crub)
        LlenoCombo_SUBRUBROS(crub2, 0)
        LlenoCombo_SUBRUBROS3(crub3, 0)
        LlenoCombo_MARCAS(cmar)
        LlenoCombo_TALLES(ctalle)
        LlenoCombo_COLORES(Me.ccolor)
        ' Items(0) assumes each combo has at least one entry after filling. An empty list would
        ' throw here, because Load has no error trap.
        Me.crub.Text = Me.crub.Items(0)
        Me.crub2.Text = Me.crub2.Items(0)
        Me.crub3.Text = Me.crub3.Items(0)
        Me.cmar.Text = Me.cmar.Items(0)
        Me.ctalle.Text = Me.ctalle.Items(0)
        Me.ccolor.Text = Me.ccolor.Items(0)
        Me.cprov.AutoCompleteMode = AutoCompleteMode.Suggest
        Me.cprov.AutoCompleteSource = AutoCompleteSource.ListItems
        Me.crub.AutoCompleteMode = AutoCompleteMode.Suggest
        Me.crub.AutoCompleteSource = AutoCompleteSource.ListItems
        Me.crub2.AutoCompleteMode = AutoCompleteMode.Suggest
        Me.crub2.AutoCompleteSource = AutoCompleteSource.ListItems
        Me.cmar.AutoCompleteMode = AutoCompleteMode.Suggest
        Me.cmar.AutoCompleteSource = AutoCompleteSource.ListItems
        'MANEJO DE LAS PROPIEDADES DE COLOR Y TALLE SEGUN LO ESTABLECIDO EN CONFIGURACION
        Me.ltalle.Visible = IIf(inicioCentral.sys_talles = 1, True, False)
        Me.ctalle.Visible = IIf(inicioCentral.sys_talles = 1, True, False)
        Me.ccolor.Visible = IIf(inicioCentral.sys_talles = 1, True, False)
        Me.lcolor.Visible = IIf(inicioCentral.sys_talles = 1, True, False)
        If inicioCentral.cod_alta_vis = True Then
            Me.lbarcod.Visible = True
        Else
            Me.lbarcod.Visible = False
        End If

        ' A freshly opened form starts in insert mode until a product is loaded or saved.
        vedicion = False
        Call MuestroActualizacionWeb()
    End Sub
    Private Sub MuestroActualizacionWeb()
        ' The web checkbox appears only when com_sincroniza is 1. VerBotonRemoto then decides
        ' whether the two web buttons appear.
        If inicioCentral.com_sincroniza = 1 Then
            Me.cweb.Visible = True
        Else
            Me.cweb.Visible = False
        End If
        Call VerBotonRemoto()
    End Sub
    Private Sub VerBotonRemoto()
        ' Both web buttons require sync to be enabled and the product flagged for web. This is
        ' re-evaluated after load, save and reset, not when the checkbox is clicked.
        If inicioCentral.com_sincroniza = 1 And cweb.Checked = True Then
            Me.bVerRemoto.Visible = True
            Me.bEnviarWeb.Visible = True
        Else
            Me.bVerRemoto.Visible = False
            Me.bEnviarWeb.Visible = False
        End If

    End Sub
    Private Sub menuSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuSalir.Click
        Me.Close()
        ' Close can be cancelled by the unsaved-changes prompt, in which case the form stays
        ' visible and is not disposed.
        If Not Me.Visible Then Me.Dispose()
    End Sub
    Private Sub menuNuevo_Click(sender As System.Object, e As System.EventArgs) Handles menuNuevo.Click
        ' The fields are cleared only after confirmation when there are unsaved edits. Otherwise
        ' they are cleared immediately.
        If vedicion_data = True Then
            Dim result As MsgBoxResult = MessageBox.Show("NO SE HAN GUARDADO LOS CAMBIOS" & Chr(13) & _
                            "¿Esta seguro que desea continuar?", _
                            vsistema_nombre, MessageBoxButtons.YesNo, _
                            MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button2)

            If result = MsgBoxResult.Yes Then
                Call inicializoCampos()
            End If
        Else
            Call inicializoCampos()
        End If
    End Sub
    Private Sub inicializoCampos()
        ' On Error Resume Next makes each reset step independent. A failing step, for example
        ' Items(0) on an empty combo, is skipped and the rest still runs.
        On Error Resume Next
        Me.tcod.Text = ""
        Me.tdes.Text = ""
        Me.tprecos.Text = ""
        Me.civa.Text = Me.civa.Items(0)
        Me.tpre1.Text = ""
        Me.tpre2.Text = ""
        Me.tpre3.Text = ""
        Me.tpre4.Text = ""
        Me.tren1.Text = ""
        Me.tren2.Text = ""
        Me.tren3.Text = ""
        Me.tren4.Text = ""
        Me.tstoact.Text = ""
        Me.tstocri.Text = ""
        Me.tstoped.Text = ""
        Me.crub.Text = Me.crub.Items(0)
        Me.crub2.Text = Me.crub2.Items(0)
        Me.crub3.Text = Me.crub3.Items(0)
        Me.cmar.Text = Me.cmar.Items(0)
        Me.ctalle.Text = Me.ctalle.Items(0)
        Me.ccolor.Text = Me.ccolor.Items(0)
        Me.tcodalt.Text = ""
        Me.tubi.Text = ""
        Me.tcodbul.Text = ""
        Me.tcanbul.Text = ""
        ' The provider is reset to the literal "Sin Especificar" rather than to Items(0). validar
        ' later requires that text to exist in proveedores.
        Me.cprov.Text = "Sin Especificar"
        Me.tobs.Text = ""
        Me.chab.Checked = True
        Me.cman.Checked = False
        Me.crent.Checked = False
        Me.Text = "ALTA DE PRODUCTOS"
        ' Both flags go back to insert mode with no pending edits. The text assignments above fire
        ' Datos_TextChanged, so vedicion_data must be cleared after them.
        vedicion = False
        vedicion_data = False
        tbus_prod_aso.Enabled = False
        ' With tcod now empty, CargarImagen looks up an empty product id. If no row matches, the
        ' picture box is cleared.
        Call CargarImagen()
        vstock_orig = 0
        vcod_orig = ""
        Call MuestroActualizacionWeb()
        Call VerBotonRemoto()

    End Sub
    ''' <summary>
    ''' Validation is ordered and stops at the first failing rule, showing its message and focusing
    ''' a control. Only when every rule passes does the Else branch fill defaults into blank
    ''' optional fields. Guardar therefore sees numeric text in the fields it converts.
    ''' </summary>
    Private Function validar() As Boolean
        validar = True
        If tcod.Text = "" Then
            MsgBox("El Campo Codigo no puede ser vacio", MsgBoxStyle.Critical, "ATENCION")
            tcod.Focus()
            validar = False
        ElseIf tdes.Text = "" Then
            MsgBox("El Campo Descripcion no puede ser vacio", MsgBoxStyle.Critical, "ATENCION")
            tdes.Focus()
            validar = False
        ElseIf Not IsNumeric(tpre1.Text) Then
            MsgBox("El Campo Precio no puede ser vacio", MsgBoxStyle.Critical, "ATENCION")
            tpre1.Focus()
            validar = False
        ElseIf Existe_DatoEnCombo(crub.Text, "rubros", "descrip") = False Then
            MsgBox("Verifique el rubro seleccionado", MsgBoxStyle.Critical, "ATENCION")
            crub.Focus()
            validar = False
        ElseIf Existe_DatoEnCombo(crub2.Text, "subrubros", "descrip") = False And Not crub2.Text = "SIN ESPECIFICAR" Then
            MsgBox("Verifique el subrubro seleccionado", MsgBoxStyle.Critical, "ATENCION")
            crub.Focus()
            validar = False
        ElseIf Existe_DatoEnCombo(crub3.Text, "subrubros3", "descrip") = False And Not crub3.Text = "SIN ESPECIFICAR" Then
            MsgBox("Verifique la 3era Categoria Subrubro seleccionado", MsgBoxStyle.Critical, "ATENCION")
            crub.Focus()
            validar = False
        ElseIf Existe_DatoEnCombo(cmar.Text, "marcas", "descrip") = False Then
            MsgBox("Verifique la marca seleccionada", MsgBoxStyle.Critical, "ATENCION")
            cmar.Focus()
            validar = False
        ElseIf Existe_DatoEnCombo(cprov.Text, "proveedores", "prov_razsoc") = False Then
            MsgBox("Verifique el Proveedor seleccionado", MsgBoxStyle.Critical, "ATENCION")
            cprov.Focus()
            validar = False
        ElseIf Not tcodbul.Text = "" And tcanbul.Text = "0" Then
            MsgBox("La cantidad del bulto debe ser diferente de cero", MsgBoxStyle.Critical, "ATENCION")
            tcanbul.Focus()
            validar = False
        ElseIf Not Existe_Codigo_Bulto(tcodbul.Text, tcod.Text) Then
            MsgBox("El codigo por bulto seleccionado ya existe en otro producto", MsgBoxStyle.Critical, "ATENCION")
            tcodbul.Focus()
            validar = False
        ElseIf cweb.Checked = True And Not IsNumeric(Me.tcodalt.Text) Then
            MsgBox("El codigo Alternativo debe existir y ser numerico para vincularlo con un codigo WEB", MsgBoxStyle.Critical, "ATENCION")
            tcodalt.Focus()
            validar = False
        Else
            ' Defaults applied only after all checks pass. For example, tpre1 "150" with blank
            ' tprecos, tpre2 and tpre3 leaves all four holding "150", and the blank stock and
            ' margin fields become "0".
            If Not IsNumeric(tstoact.Text) Then
                tstoact.Text = "0"
            End If
            If Not IsNumeric(tstocri.Text) Then
                tstocri.Text = "0"
            End If
            If Not IsNumeric(tstoped.Text) Then
                tstoped.Text = "0"
            End If
            If Not IsNumeric(tprecos.Text) Then
                tprecos.Text = tpre1.Text
            End If
            If Not IsNumeric(tpre2.Text) Then
                tpre2.Text = tpre1.Text
            End If
            If Not IsNumeric(tpre3.Text) Then
                tpre3.Text = tpre1.Text
            End If
            If Not IsNumeric(tcanbul.Text) Then
                tcanbul.Text = "0"
            End If
            If Not IsNumeric(tren1.Text) Then
                tren1.Text = "0"
            End If
            If Not IsNumeric(tren2.Text) Then
                tren2.Text = "0"
            End If
            If Not IsNumeric(tren3.Text) Then
                tren3.Text = "0"
            End If
        End If
    End Function
    ''' <summary>
    ''' Saves the form in one transaction. First the product row, either inserted or updated
    ''' according to vedicion. Then the provider-list rows, an optional stock history row, and an
    ''' optional web-sync queue entry. Logging happens only after the commit. Any exception shows
    ''' the message and rolls everything back.
    ''' </summary>
    Private Sub menuGuardar_Click(sender As System.Object, e As System.EventArgs) Handles menuGuardar.Click
        Dim coman As New OdbcCommand()
        Dim query As String
        Dim TRANSACCION As OdbcTransaction
        Dim TYPELOG, INFOLOG, DETALLELOG As String
        Dim civa_id, crub_id, cmar_id, cprov_id As Integer
        Dim prod_habilitado, prod_alerta, prod_cspmanual As String
        Dim prod_crent As String
        Dim civa_talle, civa_color As Integer
        Dim cweb_activado As String
        Dim pstoact, pprecio_det As Double
        pstoact = 0
        pprecio_det = 0
        Dim esencial_total, cant_prod_cdo, prodn_id As Integer
        esencial_total = 0
        cant_prod_cdo = 0
        prodn_id = 0


        'CONTROLO LOS CAMPOS OBLIGATORIOS
        If Not validar() Then Exit Sub

        ' The stock and sale price currently stored in the database are read before writing. After
        ' the commit they are compared with the new values to build the log detail.
        pstoact = Stock_Producto(tcod.Text)
        pprecio_det = Recupero_PRECIO_PRODUCTO(tcod.Text)
        prod_habilitado = IIf(chab.Checked, "SI", "NO")
        prod_alerta = IIf(caler.Checked, "SI", "NO")
        prod_cspmanual = IIf(cman.Checked, "SI", "NO")
        prod_crent = IIf(crent.Checked, "SI", "NO")
        cweb_activado = IIf(cweb.Checked, "SI", "NO")
        ''CONTROLO LOS IDS DE LOS COMBOS
        civa_id = Recupero_IVA_ID(civa.Text)
        crub_id = Recupero_RUBRO_ID(crub.Text)
        Dim crub2_id As Integer = Recupero_SUBRUBRO_ID(crub2.Text)
        Dim crub3_id As Integer = Recupero_SUBRUBRO3_ID(crub3.Text)
        cmar_id = Recupero_MARCA_ID(cmar.Text)
        cprov_id = Recupero_PROVEEDOR_ID(cprov.Text)
        civa_talle = Recupero_TALLE_ID(Me.ctalle.Text)
        civa_color = Recupero_COLOR_ID(Me.ccolor.Text)
        coman.Connection = CONN

        ' Every command in the try block is enlisted in this transaction on the shared connection
        ' CONN, so all of them are committed or rolled back together.
        TRANSACCION = CONN.BeginTransaction
        Try
            coman.Connection = CONN
            coman.Transaction = TRANSACCION
            If Not vedicion Then
                query = "INSERT INTO " & vtabla & _
                    "(prod_id, prod_descrip , prod_precos, iva_id ," & _
                    "prod_pre1,prod_pre2,prod_pre3, prod_pre4,   " & _
                    "prod_rent1, prod_rent2, prod_rent3,prod_rent4, " & _
                    " prod_stock_act, prod_stock_cri, prod_stock_ped, rubro_id, marca_id,  " & _
                    " prod_cod_alternativo, prod_ubicacion, prod_cod_bulto, prod_cant_bulto, prov_id," & _
                    " prod_habilitado,prod_observaciones, prod_alerta, prod_precio_manual, usar_rentabilidad," & _
                    " fecha_alta,talle_id,color_id, envio_web, subrubro_id,subrubro3_id)  " & _
                    " VALUES (?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?)"
                ' Parameters are positional ODBC placeholders. This argument list must stay in
                ' exactly the same order as the column list above: 33 values for 33 question
                ' marks. The date is formatted as text in yyyy-MM-dd HH:mm:ss.
                AsignoParametros(coman, tcod.Text, tdes.Text, Convertir(tprecos.Text), civa_id, _
                    Convertir(tpre1.Text), Convertir(tpre2.Text), Convertir(tpre3.Text), Convertir(Me.tpre4.Text), _
                    Convertir(tren1.Text), Convertir(tren2.Text), Convertir(tren3.Text), Convertir(Me.tren4.Text), _
                    Convertir(tstoact.Text), Convertir(tstocri.Text), Convertir(Me.tstoped.Text), crub_id, cmar_id, _
                    Me.tcodalt.Text, Me.tubi.Text, Me.tcodbul.Text, Convertir(tcanbul.Text), cprov_id, _
                    prod_habilitado, Me.tobs.Text, prod_alerta, prod_cspmanual, prod_crent, _
                    Format(Now, "yyyy-MM-dd HH:mm:ss"), civa_talle, civa_color, cweb_activado, crub2_id, crub3_id)
                TYPELOG = "Alta de Producto" 'registro en el log
                INFOLOG = "Alta de Producto"
            Else
                ' The SET list begins with prod_id, so the product's code itself can be changed.
                ' The final placeholder in the WHERE clause is bound to vcod_orig, the code as
                ' last loaded or saved.
                query = "UPDATE " & vtabla & " SET  prod_id=?, " & _
                    "prod_descrip=? , prod_precos=?, " & _
                    "iva_id=? ,prod_pre1=?," & _
                    "prod_pre2=?,prod_pre3=?, " & _
                    "prod_pre4=?,prod_rent4=?,  " & _
                    " prod_rent1=?, prod_rent2=?, prod_rent3=?, " & _
                    "prod_stock_act=?, prod_stock_cri=?, " & _
                    "prod_stock_ped=?, rubro_id=?, marca_id =?,    prod_cod_alternativo=?, " & _
                    "prod_ubicacion=?, " & _
                    "prod_cod_bulto=?, " & _
                    "prod_cant_bulto=?, " & _
                    "prov_id=?, " & _
                    "prod_habilitado =?, " & _
                    "prod_observaciones=?, " & _
                    "prod_alerta=?, " & _
                    "prod_precio_manual=?, " & _
                    "usar_rentabilidad= ?, " & _
                    "talle_id=?, " & _
                    "color_id=?, " & _
                    "envio_web=?, " & _
                    "subrubro_id=? , subrubro3_id=?" & _
                    "    WHERE " & vcampo_id & "= ?"
                ' The argument order follows the SET list, including prod_pre4 before prod_rent4,
                ' and ends with vcod_orig for the WHERE. There are 33 values in all. fecha_alta is
                ' not part of the update.
                AsignoParametros(coman, Me.tcod.Text, Me.tdes.Text, Convertir(Me.tprecos.Text), civa_id, _
                    Convertir(tpre1.Text), Convertir(tpre2.Text), Convertir(tpre3.Text), _
                    Convertir(tpre4.Text), Convertir(Me.tren4.Text), _
                    Convertir(tren1.Text), Convertir(tren2.Text), Convertir(tren3.Text), _
                    Convertir(tstoact.Text), Convertir(Me.tstocri.Text), _
                    Convertir(Me.tstoped.Text), crub_id, cmar_id, Me.tcodalt.Text, _
                    Me.tubi.Text, Me.tcodbul.Text, Convertir(Me.tcanbul.Text), cprov_id, _
                    prod_habilitado, Me.tobs.Text, prod_alerta, prod_cspmanual, prod_crent, _
                    civa_talle, civa_color, cweb_activado, crub2_id, crub3_id, vcod_orig)

                TYPELOG = "Modificacion de Producto" 'registro en el log
                ' This text is written as forma_act in productos_hist on updates, so history rows
                ' from edits read "Modificacion de Stock".
                INFOLOG = "Modificacion de Stock"
            End If
            DETALLELOG = "Codigo " & tcod.Text & "   |   Descripcion " & Me.tdes.Text & _
                "   |  PrecioCosto " & tprecos.Text

            coman.CommandText = query
            coman.ExecuteNonQuery()
            ' Provider list maintenance runs in three steps. First this provider's row for the
            ' product is removed. Then it is re-inserted as primary with the cost price. Finally
            ' every other provider's row for the product is marked not primary. Afterwards the
            ' selected provider is the only one flagged 'SI'.
            coman.CommandText = "DELETE FROM proveedores_listas where prod_id= ? AND prov_id=? "
            AsignoParametros(coman, Me.tcod.Text, cprov_id)
            coman.ExecuteNonQuery()
            coman.CommandText = "INSERT INTO proveedores_listas (prov_id, prod_id, precio,primario) " & _
                "VALUES (?,?,?,'SI')  "
            AsignoParametros(coman, cprov_id, Me.tcod.Text, Convertir(tprecos.Text))
            coman.ExecuteNonQuery()
            coman.CommandText = "UPDATE proveedores_listas set primario='NO' WHERE prod_id= ? AND prov_id <>? "
            AsignoParametros(coman, Me.tcod.Text, cprov_id)
            coman.ExecuteNonQuery()
            ' A history row is written on every insert, and on updates only when the stock text
            ' differs numerically from vstock_orig. For example, loading with stock 10 and saving
            ' 12 records stock_ant 10 and stock_nue 12.
            If vstock_orig <> tstoact.Text Or INFOLOG = "Alta de Producto" Then
                coman.CommandText = "INSERT INTO productos_hist ( prod_id, forma_act, stock_ant,stock_nue, usuario, host) " & _
                        " VALUES (?, ?, ?, ?, ?, ? ) "
                AsignoParametros(coman, Me.tcod.Text, INFOLOG, vstock_orig, Me.tstoact.Text, _
                        vclass_login.NombreUsuario, vclass_login.HostUsuario)
                coman.ExecuteNonQuery()
            End If
            ' The web queue entry is written through the same transaction, so it is rolled back if
            ' anything later in the save fails. It is tagged ALTA for inserts and UPDATE for
            ' edits.
            If inicioCentral.com_sincroniza = 1 And cweb.Checked = True Then
                Dim vdsp As String = IIf(TYPELOG = "Alta de Producto", "ALTA", "UPDATE")
                Call class_ConexionRemota.Agrego_Producto_Actualizacion(tcod.Text, tdes.Text, Me.tstoact.Text, vdsp, TRANSACCION, tcodalt.Text)
            End If

            ' After a save the form switches to edit mode on the saved code and stock. A second
            ' Guardar therefore updates this row instead of inserting a duplicate.
            vstock_orig = Me.tstoact.Text
            vcod_orig = Me.tcod.Text
            vedicion = True
            Me.Text = tdes.Text
            vedicion_data = False
            TRANSACCION.Commit()

            'REGISTRO LOG DE LO QUE HE HECHO CON 
            Dim vlog_evento As String = vlog
            ' Stock and price change notes are added only for updates. For example, a stored stock
            ' of 10 saved as 15 appends "Anterior: 10  Stock Nuevo: 15" and turns the event into
            ' "Gestion de Productos - Modifica Stock".
            If Not pstoact = Me.tstoact.Text And Not INFOLOG = "Alta de Producto" Then 'SI EXISTIERA UNA MODIFICACION EN EL STOCK
                DETALLELOG &= " | Modificacion de Stock, Anterior: " & pstoact.ToString & "  Stock Nuevo: " & Me.tstoact.Text
                vlog_evento &= " - Modifica Stock"
            End If
            If Not pprecio_det = Me.tpre1.Text And Not INFOLOG = "Alta de Producto" Then 'SI EXISTIERA UNA MODIFICACION EN EL PRECIO
                DETALLELOG &= " | Modificacion de Precio, Anterior: " & pprecio_det.ToString & "  Precio Nuevo: " & Me.tpre1.Text
                vlog_evento &= " - Modifica Precio"
            End If
            Call CargoEventoLogQuery(vlog_evento, DETALLELOG, query)
            Call VerBotonRemoto()
            MsgBox("La operación fue realizada correctamente", MsgBoxStyle.Information, vsistema_nombre)

        Catch ex As Exception
            MsgBox("Se produjo el siguiente error: " & vbCrLf & vbCrLf & ex.Message, _
                    MsgBoxStyle.Critical, vsistema_nombre)
            ' The rollback sits in its own Try so that a failure while rolling back does not hide
            ' the original error already shown.
            Try
                TRANSACCION.Rollback()
            Catch

            End Try
        End Try
    End Sub
    ''' <summary>
    ''' Rebuilds the command's parameter list from scratch, in argument order, to match positional ?
    ''' placeholders. Every value is bound as VarChar text through CStr, and a value that CStr turns
    ''' into Nothing is sent as an empty string.
    ''' </summary>
    Private Sub AsignoParametros(ByVal comando As OdbcCommand, ByVal ParamArray valores() As Object)
        comando.Parameters.Clear()
        For Each valor As Object In valores
            comando.Parameters.Add("", OdbcType.VarChar).Value = If(CStr(valor), "")
        Next
    End Sub
    Private Sub EliminoProducto()
        Dim coman As New OdbcCommand()
        Dim Boton As MsgBoxResult
        Dim query As String
        Dim TRANSACCION As OdbcTransaction
        Dim INFOLOG As String
        Dim pass As String = ""
        ' A password confirmation is required before anything else. The user name it returns is
        ' recorded with the deletion in the log.
        Dim iPassConf As New Password_CONF_USER
        iPassConf.ShowDialog()
        If Not iPassConf.ConfirmacionCorrecta() Then
            iPassConf.Dispose()
            MessageBox.Show("La clave ingresada es incorrecta, Ud. no posee permisos", vsistema_nombre, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        Else
            pass = iPassConf.RecuperoUsuario
            iPassConf.Dispose()
        End If

        query = "DELETE FROM " & vtabla & " WHERE " & vcampo_id & " = ? "

        ' Deletion is offered only for a product loaded from or saved to the database, and only
        ' after a Yes on the confirmation, which defaults to No.
        If vedicion = True Then
            Boton = MessageBox.Show("Esta seguro que desea eliminar el item " & tdes.Text & "?", vsistema_nombre, MessageBoxButtons.YesNo, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button2)

            If Boton = MsgBoxResult.Yes Then
                coman.Connection = CONN
                TRANSACCION = CONN.BeginTransaction
                Try
                    coman.Connection = CONN
                    coman.Transaction = TRANSACCION
                    coman.CommandText = query
                    ' The parameters are bound once. The three dependent DELETEs that follow each
                    ' use a single ? and reuse the same product code still held in
                    ' coman.Parameters.
                    AsignoParametros(coman, tcod.Text)
                    coman.ExecuteNonQuery()
                    coman.CommandText = "DELETE FROM proveedores_listas where prod_id = ? "
                    coman.ExecuteNonQuery()
                    coman.CommandText = "DELETE FROM productos_hist where prod_id = ? "
                    coman.ExecuteNonQuery()
                    coman.CommandText = "DELETE FROM productos_dep where prod_id = ? "
                    coman.ExecuteNonQuery()
                    TRANSACCION.Commit()
                    'REGISTRO LOG DE LO QUE HE HECHO
                    INFOLOG = "Eliminacion de Producto: " & tcod.Text & " | Descripcion: " & tdes.Text & " | Stock: " & tstoact.Text & " | Precio $" & tpre1.Text

                    ' The log entry is written after the commit, using field values still on
                    ' screen. inicializoCampos then clears the form back to insert mode.
                    Call CargoEventoLogQuery_c_Usuario(vlog, INFOLOG, query, pass)
                    MsgBox("El producto ha sido eliminado definitivamente.", MsgBoxStyle.Information, vsistema_nombre)
                    Call inicializoCampos()
                Catch ex As Exception
                    MsgBox("Se produjo el siguiente error: " & vbCrLf & vbCrLf & ex.Message, _
                            MsgBoxStyle.Critical, "ATENCION")
                    Try
                        TRANSACCION.Rollback()
                    Catch

                    End Try
                End Try
            End If
        End If
    End Sub
    Private Sub menuEliminar_Click(sender As System.Object, e As System.EventArgs) Handles menuEliminar.Click
        EliminoProducto()
    End Sub

    ''' <summary>
    ''' Fills every control from a Productos_CLASS built from the code, then moves the form into
    ''' edit mode. Setting the texts fires Datos_TextChanged and graficoStock, which is why
    ''' vedicion_data is cleared only at the very end.
    ''' </summary>
    Public Sub RecuperoDatosProducto(ByVal unCodigo As String)
        unProducto = New Productos_CLASS(unCodigo)

        Me.tcod.Text = unProducto.codigo_producto
        Me.tdes.Text = unProducto.descrip_producto
        Me.tprecos.Text = unProducto.precosto_producto
        Me.tren1.Text = unProducto.rentabilidad1_producto
        Me.tren2.Text = unProducto.rentabilidad2_producto
        Me.tren3.Text = unProducto.rentabilidad3_producto
        Me.tren4.Text = unProducto.rentabilidad4_producto
        Me.crent.Checked = unProducto.usar_rentabilidad
        Me.tpre1.Text = unProducto.precio1_producto
        Me.tpre2.Text = unProducto.precio2_producto
        Me.tpre3.Text = unProducto.precio3_producto
        Me.tpre4.Text = unProducto.precio4_producto
        Me.civa.Text = unProducto.iva_desc_producto
        ' The stock box shows Stock_TOTAL, while vstock_orig below takes stock_actual_producto.
        ' The history check in Guardar compares against the latter.
        Me.tstoact.Text = unProducto.Stock_TOTAL
        Me.tstocri.Text = unProducto.stock_critico_producto
        Me.tstoped.Text = unProducto.stock_pedido_producto
        Me.cmar.Text = unProducto.marca_desc_producto
        Me.cprov.Text = unProducto.proveedor_desc_producto
        Me.tcodalt.Text = unProducto.codigo_alternativo_producto
        Me.tubi.Text = unProducto.ubicacion_producto
        Me.tcodbul.Text = unProducto.codigo_bulto_producto
        Me.tcanbul.Text = unProducto.cantidad_bulto_producto
        Me.tobs.Text = unProducto.observaciones_producto
        Me.chab.Checked = unProducto.habilitado_producto
        Me.caler.Checked = unProducto.alerta_producto
        Me.cman.Checked = unProducto.precio_manual
        Me.ctalle.Text = unProducto.talle_descrip
        Me.ccolor.Text = unProducto.color_descrip
        ' The web flag is stored as "SI"/"NO" text. Any other value leaves the box unchecked.
        Me.cweb.Checked = IIf(unProducto.envio_web = "SI", True, False)
        Me.crub.Text = unProducto.rubro_desc_producto
        ' An empty subrubro description is shown as "SIN ESPECIFICAR", the text that validar
        ' accepts without a lookup.
        Me.crub2.Text = IIf(unProducto.subrubro_desc_producto = "", "SIN ESPECIFICAR", unProducto.subrubro_desc_producto)
        Me.crub3.Text = IIf(unProducto.subrubro3_desc_producto = "", "SIN ESPECIFICAR", unProducto.subrubro3_desc_producto)
        ' The image and web buttons are refreshed from the newly set code and web flag.
        Call CargarImagen()
        Call VerBotonRemoto()
        Me.Text = tdes.Text
        vstock_orig = unProducto.stock_actual_producto
        vcod_orig = unProducto.codigo_producto
        vedicion = True

        vedicion_data = False

    End Sub
    Private Sub traz_TextChanged(sender As System.Object, e As System.EventArgs)
        vedicion_data = True
    End Sub
    Private Sub tcon_TextChanged(sender As System.Object, e As System.EventArgs)
        vedicion_data = True
    End Sub
    Private Sub tdia_TextChanged(sender As System.Object, e As System.EventArgs)
        vedicion_data = True
    End Sub
    Private Sub tdir_TextChanged(sender As System.Object, e As System.EventArgs)
        vedicion_data = True
    End Sub
    Private Sub ttel_TextChanged(sender As System.Object, e As System.EventArgs)
        vedicion_data = True
    End Sub
    Private Sub tmail_TextChanged(sender As System.Object, e As System.EventArgs)
        vedicion_data = True
    End Sub
    ''' <summary>
    ''' One handler marks the form dirty for every tracked text box. Combo and checkbox changes do
    ''' not set the flag.
    ''' </summary>
    Private Sub Datos_TextChanged(sender As System.Object, e As System.EventArgs) Handles tobs.TextChanged, tdes.TextChanged, tprecos.TextChanged, _
            tpre1.TextChanged, tpre2.TextChanged, tpre3.TextChanged, tpre4.TextChanged, tstoact.TextChanged, tstocri.TextChanged, _
            tstoped.TextChanged, tcodalt.TextChanged, tubi.TextChanged, tcodbul.TextChanged, tcanbul.TextChanged
        vedicion_data = True
    End Sub

    ''' <summary>
    ''' Replaces the pane with a fresh one of the same size and plots a flat line at y = 2 for x
    ''' from 1 to 24.
    ''' </summary>
    Private Sub GraficoStock2()
        Dim oRect As RectangleF
        Dim myPointPairList As New ZedGraph.PointPairList
        Dim myCurve As ZedGraph.LineItem

        oRect = graf_stock.GraphPane.Rect

        graf_stock.GraphPane = _
           New ZedGraph.GraphPane(oRect, _
                                  "Mi gráfica", "x", "y")

        For x As Double = 1 To 24
            Dim y As Double = 2
            myPointPairList.Add(x, y)
        Next

        myCurve = graf_stock.GraphPane.AddCurve("Gráfica", _
                                                myPointPairList, _
                                                System.Drawing.Color.Blue, _
                                                ZedGraph.SymbolType.Default)

        ' Modificamos el grosor a 3
        myCurve.Line.Width = 3

        graf_stock.GraphPane.Fill = New ZedGraph.Fill(Color.White, _
                                                        Color.FromArgb(220, 220, 255), _
                                                        45.0F)


        graf_stock.AxisChange()
        graf_stock.Refresh()

    End Sub

    ''' <summary>
    ''' Draws a two-slice pie. One slice is the current stock, floored at 0. The other is the
    ''' shortfall to the order level, tstoped minus the current stock, also floored at 0. For
    ''' example, current 30 and order 50 give slices 30 and 20, while current 60 and order 50 give
    ''' 60 and 0. Non-numeric boxes count as 0.
    ''' </summary>
    Private Sub graficoStock()
        Dim oRect As RectangleF
        Dim stocactual, stocplan As Double
        If IsNumeric(tstoact.Text) Then
            stocactual = tstoact.Text
        Else
            stocactual = 0
        End If
        If stocactual < 0 Then stocactual = 0
        If IsNumeric(tstoped.Text) Then
            stocplan = tstoped.Text - stocactual
        Else
            stocplan = 0
        End If
        If stocplan < 0 Then stocplan = 0
        oRect = graf_stock.GraphPane.Rect
        ' A new GraphPane replaces the old one on every redraw, reusing its rectangle. Slices from
        ' earlier calls therefore never accumulate.
        graf_stock.GraphPane = New ZedGraph.GraphPane(oRect, "", "x", "y")
        graf_stock.GraphPane.Legend.IsVisible = True
        graf_stock.GraphPane.Legend.Border.IsVisible = False
        graf_stock.GraphPane.Legend.IsHStack = False
        graf_stock.GraphPane.Legend.FontSpec.Size = 30
        graf_stock.GraphPane.Legend.Fill = New ZedGraph.Fill(Color.Transparent, Brushes.Transparent, ZedGraph.FillType.None)
        graf_stock.GraphPane.Fill = New ZedGraph.Fill(Color.White, _
                                                        Color.FromArgb(220, 220, 255), _
                                                        45.0F)
        graf_stock.GraphPane.YAxis.IsVisible = False
        graf_stock.GraphPane.XAxis.IsVisible = False
        graf_stock.GraphPane.IsBoundedRanges = False
        graf_stock.GraphPane.Border.IsVisible = False
        graf_stock.GraphPane.Chart.Border.IsVisible = False
        graf_stock.GraphPane.Margin.All = 0

        graf_stock.GraphPane.Chart.Fill = New ZedGraph.Fill(Color.White, _
                                                        Color.FromArgb(220, 220, 255), _
                                                        45.0F)
        ' This overrides the colour of the gradient fill assigned just above.
        graf_stock.GraphPane.Chart.Fill.Color = Color.SteelBlue

        graf_stock.GraphPane.AddPieSlice(stocactual, Color.LightBlue, 0.1, "Stock Actual")
        graf_stock.GraphPane.AddPieSlice(stocplan, Color.Red, 0.1, "Stock Faltante")

        graf_stock.Refresh()

    End Sub

    Private Sub tcod_LostFocus(sender As Object, e As System.EventArgs) Handles tcod.LostFocus
        ' Leaving the code box with a code that already exists loads that product, replacing
        ' whatever is in the form without asking about unsaved edits.
        If Existe_DatoEnTabla(Me.tcod.Text, "productos", "prod_id") Then
            Call RecuperoDatosProducto(Me.tcod.Text)
        End If
    End Sub
    Private Sub tcod_TextChanged(sender As System.Object, e As System.EventArgs) Handles tcod.TextChanged
        ' The label mirrors the code box and is the text printed by print_CodigoBarras.
        Me.lbarcod.Text = Me.tcod.Text
    End Sub
    Private Sub tpre1_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles tpre1.KeyPress
        ' A typed dot becomes a comma in every numeric box, so users enter decimals with a comma
        ' whichever key they press.
        If e.KeyChar = "." Then e.KeyChar = ","
    End Sub

    Private Sub tpre2_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles tpre2.KeyPress
        If e.KeyChar = "." Then e.KeyChar = ","
    End Sub
    Private Sub tpre3_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles tpre3.KeyPress
        If e.KeyChar = "." Then e.KeyChar = ","
    End Sub
    Private Sub tpre4_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles tpre4.KeyPress
        If e.KeyChar = "." Then e.KeyChar = ","
    End Sub
    Private Sub tprecos_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles tprecos.KeyPress
        If e.KeyChar = "." Then e.KeyChar = ","
    End Sub
    Private Sub tprelis_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs)
        If e.KeyChar = "." Then e.KeyChar = ","
    End Sub

    Private Sub tren1_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles tren1.KeyPress
        If e.KeyChar = "." Then e.KeyChar = ","
    End Sub
    Private Sub tren2_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles tren2.KeyPress
        If e.KeyChar = "." Then e.KeyChar = ","
    End Sub
    Private Sub tren3_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles tren3.KeyPress
        If e.KeyChar = "." Then e.KeyChar = ","
    End Sub
    Private Sub tren4_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles tren4.KeyPress
        If e.KeyChar = "." Then e.KeyChar = ","
    End Sub
    Private Sub tstoact_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles tstoact.KeyPress
        If e.KeyChar = "." Then e.KeyChar = ","
    End Sub
    Private Sub tstocri_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles tstocri.KeyPress
        If e.KeyChar = "." Then e.KeyChar = ","
    End Sub
    Private Sub tstoped_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles tstoped.KeyPress
        If e.KeyChar = "." Then e.KeyChar = ","
    End Sub


    Private Sub tstoact_TextChanged(sender As System.Object, e As System.EventArgs) Handles tstoact.TextChanged
        ' Both stock boxes redraw the pie on every keystroke, so it always reflects the current
        ' text.
        Call graficoStock()
    End Sub

    Private Sub tstoped_TextChanged(sender As System.Object, e As System.EventArgs) Handles tstoped.TextChanged
        Call graficoStock()
    End Sub

    Private Sub MenuContextualImprimir_Click(sender As System.Object, e As System.EventArgs) Handles MenuContextualImprimir.Click
        ' Prints one label on the default printer. The page handler draws the code, then ends the
        ' job.
        Dim pd As New Printing.PrintDocument
        AddHandler pd.PrintPage, AddressOf print_CodigoBarras
        pd.Print()

    End Sub

    ''' <summary>
    ''' Draws the barcode label text in a fixed font family. The size and the left and top margins
    ''' come from the central configuration.
    ''' </summary>
    Private Sub print_CodigoBarras(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        Dim marginIzq, marginSup As Single
        Dim font_etiq As Font
        marginIzq = inicioCentral.cod_margen_izq
        font_etiq = New Font("IDAutomationHC39M", inicioCentral.cod_tamanio_font, FontStyle.Regular)
        marginSup = inicioCentral.cod_margen_sup
        e.Graphics.DrawString(lbarcod.Text, font_etiq, Brushes.Black, marginIzq, marginSup)
        e.HasMorePages = False
    End Sub

    Private Sub ACTUALIZO_GRILLA_SEGUIMIENTO_PRODUCTOS()
        Try
            ' StockDif is (stock_ant - stock_nue) * -1, which is new minus old. For example, 10 to
            ' 14 shows 4 and 14 to 10 shows -4. The LIKE filter wraps the search box in %, so an
            ' empty box lists every event.
            Dim Sql As String = "SELECT fecha, forma_act as suceso, stock_ant as StockAnt, stock_nue as StockNue,(stock_ant-stock_nue)*-1 as StockDif ,usuario" & _
              " FROM productos_hist  WHERE prod_id = ? and forma_act like ? order by fecha desc, id desc"

            ' The adapter opens its own connection from CONN_STRING rather than using the shared
            ' CONN.
            Dim cmd As System.Data.Odbc.OdbcDataAdapter = New System.Data.Odbc.OdbcDataAdapter(Sql, CONN_STRING)
            cmd.SelectCommand.Parameters.AddWithValue("@prod_id", tcod.Text)
            cmd.SelectCommand.Parameters.AddWithValue("@forma_act", "%" & Me.tbus_prod_aso.Text & "%")
            Dim dt As DataTable = New DataTable

            cmd.Fill(dt)
            grilla_productos_asociados.DataSource = dt

            ' Widths and alignments are set by column index, so they depend on the SELECT keeping
            ' its column order.
            grilla_productos_asociados.Columns.Item(0).Width = 148
            grilla_productos_asociados.Columns.Item(1).Width = 270
            grilla_productos_asociados.Columns.Item(2).Width = 70
            grilla_productos_asociados.Columns.Item(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            grilla_productos_asociados.Columns.Item(3).Width = 70
            grilla_productos_asociados.Columns.Item(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            grilla_productos_asociados.Columns.Item(4).Width = 70
            grilla_productos_asociados.Columns.Item(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            grilla_productos_asociados.Columns.Item(5).Width = 98
            lcant_prod_aso.Text = "Cantidad de Sucesos: " & grilla_productos_asociados.Rows.Count.ToString
        Catch ex As Exception
            MessageBox.Show("Error al abrir la base de datos" & vbNewLine & ex.Message)
        End Try
    End Sub
    Private Sub ACTUALIZO_GRILLA_PROVEEDOR_ASOCIADO()
        Try
            ' Lists every provider price row for the product, newest update first, including the
            ' primario flag maintained by Guardar.
            Dim Sql As String = "SELECT  prov_razsoc as Proveedor, precio ,primario, fecha_actualizacion as FechaUlt" & _
            " FROM view_proveedores_listas   WHERE prod_id = ?  order by fecha_actualizacion desc"

            Dim cmd As System.Data.Odbc.OdbcDataAdapter = New System.Data.Odbc.OdbcDataAdapter(Sql, CONN_STRING)
            cmd.SelectCommand.Parameters.AddWithValue("@prod_id", tcod.Text)
            Dim dt As DataTable = New DataTable

            cmd.Fill(dt)
            grilla_proveedor_asociado.DataSource = dt

            grilla_proveedor_asociado.Columns.Item(0).Width = 298
            grilla_proveedor_asociado.Columns.Item(1).Width = 80
            grilla_proveedor_asociado.Columns.Item(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            grilla_proveedor_asociado.Columns.Item(2).Width = 70
            grilla_proveedor_asociado.Columns.Item(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            grilla_proveedor_asociado.Columns.Item(3).Width = 170
            grilla_proveedor_asociado.Columns.Item(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

            lcant_prov_aso.Text = "Cantidad de Items: " & grilla_proveedor_asociado.Rows.Count.ToString
        Catch ex As Exception
            MessageBox.Show("Error al abrir la base de datos" & vbNewLine & ex.Message)
        End Try
    End Sub


    ''' <summary>
    ''' Loads the grid of the tab being selected. Index 1 is stock history, 2 is provider prices and
    ''' 3 is purchase history. The filter box for a grid is enabled only once that grid has returned
    ''' rows.
    ''' </summary>
    Private Sub Tab_TabIndexChanged(sender As System.Object, e As System.EventArgs) Handles Tab.Selecting
        Dim vind As Integer
        vind = Tab.SelectedIndex
        Select Case vind
            Case 1
                ACTUALIZO_GRILLA_SEGUIMIENTO_PRODUCTOS()
                If Me.grilla_productos_asociados.RowCount > 0 Then
                    Me.tbus_prod_aso.Enabled = True
                End If
            Case 2
                ACTUALIZO_GRILLA_PROVEEDOR_ASOCIADO()
            Case 3
                Call ACTUALIZO_GRILLA_HISTORICO()
                If Me.grilla_historico.RowCount > 0 Then
                    Me.tbus_prov.Enabled = True
                End If
        End Select
    End Sub

    Private Sub tbus_TextChanged(sender As System.Object, e As System.EventArgs) Handles tbus_prod_aso.TextChanged
        Call ACTUALIZO_GRILLA_SEGUIMIENTO_PRODUCTOS()
    End Sub

    Private Sub ACTUALIZO_GRILLA_HISTORICO()
        Try
            ' Purchase history for the product, filtered by a partial provider name from
            ' tbus_prov. An empty filter matches all providers.
            Dim Sql As String = "SELECT compra_fecha as Fecha,compra_id as CompraNro, compra_fact as FactNro, prod_precio as Precio, prod_cant as Cant, proveedor " & _
                    " FROM view_compras  WHERE prod_id = ? and proveedor like ?  order by compra_fecha desc"

            Dim cmd As System.Data.Odbc.OdbcDataAdapter = New System.Data.Odbc.OdbcDataAdapter(Sql, CONN_STRING)
            cmd.SelectCommand.Parameters.AddWithValue("@prod_id", tcod.Text)
            cmd.SelectCommand.Parameters.AddWithValue("@proveedor", "%" & Me.tbus_prov.Text & "%")
            Dim dt As DataTable = New DataTable

            cmd.Fill(dt)
            grilla_historico.DataSource = dt

            grilla_historico.Columns.Item(0).Width = 100
            grilla_historico.Columns.Item(1).Width = 80
            grilla_historico.Columns.Item(2).Width = 80
            grilla_historico.Columns.Item(3).Width = 80
            grilla_historico.Columns.Item(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            grilla_historico.Columns.Item(4).Width = 80
            grilla_historico.Columns.Item(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            grilla_historico.Columns.Item(5).Width = 230
            lhistorico.Text = "Cantidad de Items: " & grilla_historico.Rows.Count.ToString
        Catch ex As Exception
            MessageBox.Show("Error al abrir la base de datos" & vbNewLine & ex.Message)
        End Try
    End Sub

    Private Sub tbus_prov_TextChanged(sender As System.Object, e As System.EventArgs) Handles tbus_prov.TextChanged
        Call ACTUALIZO_GRILLA_HISTORICO()
    End Sub

    Private Sub tren1_TextChanged(sender As System.Object, e As System.EventArgs) Handles tren1.TextChanged
        ' Without a numeric cost price, nothing is recalculated. A non-numeric margin is reset to
        ' 0, which re-fires this handler with a numeric value. The price follows only when margin
        ' pricing is checked.
        If Not IsNumeric(tprecos.Text) Then Exit Sub
        If Not IsNumeric(tren1.Text) Then tren1.Text = 0
        If crent.Checked = True Then CalculoPrecio1()
    End Sub

    Private Sub tren2_TextChanged(sender As System.Object, e As System.EventArgs) Handles tren2.TextChanged
        If Not IsNumeric(tprecos.Text) Then Exit Sub
        If Not IsNumeric(tren2.Text) Then tren2.Text = 0
        If crent.Checked = True Then CalculoPrecio2()
    End Sub

    Private Sub tren3_TextChanged(sender As System.Object, e As System.EventArgs) Handles tren3.TextChanged
        If Not IsNumeric(tprecos.Text) Then Exit Sub
        If Not IsNumeric(tren3.Text) Then tren3.Text = 0
        If crent.Checked = True Then CalculoPrecio3()
    End Sub
    Private Sub crent_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles crent.CheckedChanged
        ' Turning margin pricing on recalculates prices 1 to 3 from the current cost. Turning it
        ' off leaves the prices as they are.
        If crent.Checked = True Then
            CalculoPrecio1()
            CalculoPrecio2()
            CalculoPrecio3()
        End If
    End Sub
    Private Sub CalculoPrecio1()
        If Not IsNumeric(Me.tprecos.Text) Or Not IsNumeric(Me.tren1.Text) Then Exit Sub
        Me.tpre1.Text = Porcentaje(Me.tprecos.Text, Me.tren1.Text)
    End Sub
    Private Sub CalculoPrecio2()
        If Not IsNumeric(Me.tprecos.Text) Or Not IsNumeric(Me.tren2.Text) Then Exit Sub
        Me.tpre2.Text = Porcentaje(Me.tprecos.Text, Me.tren2.Text)
    End Sub
    Private Sub CalculoPrecio3()
        If Not IsNumeric(Me.tprecos.Text) Or Not IsNumeric(Me.tren3.Text) Then Exit Sub
        Me.tpre3.Text = Porcentaje(Me.tprecos.Text, Me.tren3.Text)
    End Sub
    ''' <summary>
    ''' Marks up the amount by the percentage, then rounds to sys_cant_dec decimals. For example,
    ''' cost 100 at 30 gives 130, and cost 80 at 12.5 gives 90. A percentage of exactly 0 yields 0,
    ''' not the cost.
    ''' </summary>
    Private Function Porcentaje(ByVal unMonto As Double, ByVal unPorc As Double) As Double
        If unPorc = 0 Then
            Porcentaje = 0
        Else
            Porcentaje = unMonto + ((unMonto * unPorc) / 100)
        End If
        Porcentaje = Math.Round(Porcentaje, inicioCentral.sys_cant_dec)
    End Function

    Private Sub EnviarAEtiquetasToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles EnviarAEtiquetasToolStripMenuItem.Click
        Dim unaCantidad As Integer

        ' Asks for a label quantity, then queues the product's code, description, sale price 1 and
        ' that quantity for label printing.
        Dim iCan As New Ventas_Cant_Man
        iCan.ShowDialog()
        unaCantidad = iCan.RetornoCantidad
        iCan.Dispose()
        Call INSERTO_ETIQUETA_PRODUCTO_CANT(Me.tcod.Text, Me.tdes.Text, Me.tpre1.Text, unaCantidad)
    End Sub

    Private Sub mrefresh_Click(sender As System.Object, e As System.EventArgs) Handles mrefresh.Click
        ' Current selections are saved before refilling the combos, because refilling resets them.
        ' They are restored afterwards as text.
        Dim iva As String = Me.civa.Text
        Dim prov As String = Me.cprov.Text
        Dim marcas As String = Me.cmar.Text
        Dim rubros As String = Me.crub.Text
        Dim subrubros As String = Me.crub2.Text
        Dim subrubros3 As String = Me.crub3.Text

        LlenoCombo_IVA(Me.civa)
        LlenoCombo_PROVEEDORES(Me.cprov)
        LlenoCombo_RUBROS(Me.crub)
        ' As in Load, the subrubro lists are refilled with parent id 0, not filtered by the
        ' current rubro.
        LlenoCombo_SUBRUBROS(Me.crub2, 0)
        LlenoCombo_SUBRUBROS3(Me.crub3, 0)
        LlenoCombo_MARCAS(Me.cmar)

        Me.civa.Text = iva
        Me.cprov.Text = prov
        Me.cmar.Text = marcas
        Me.crub.Text = rubros
        Me.crub2.Text = subrubros
        Me.crub3.Text = subrubros3


    End Sub

    Private Sub bSubirImagen_Click(sender As System.Object, e As System.EventArgs) Handles bSubirImagen.Click
        ' Images are stored against prod_id, so a product must be loaded or saved first.
        If Not vedicion Then
            MsgBox("No se puede incorporar una imagen " & vbCrLf & vbCrLf & _
                   "Seleccione un Producto", MsgBoxStyle.Critical, vsistema_nombre)
            Exit Sub
        Else
            ' GuardoImagen runs after the file dialog whatever the dialog result. It stores
            ' whatever image the picture box holds at that moment.
            Call abrir_imagen()
            Call GuardoImagen()
        End If

    End Sub
    ''' <summary>
    ''' Replaces the product's stored image. Any existing row is deleted, then the picture box image
    ''' is inserted as JPEG bytes. This path leaves at most one image row per product. Errors are
    ''' only reported, and the two statements are not in a transaction.
    ''' </summary>
    Private Sub GuardoImagen()
        Dim cmd As OdbcCommand = New OdbcCommand("INSERT INTO productos_imagen (prod_id, imagen) VALUES (?, ?) ", CONN)
        cmd.Parameters.Add("", OdbcType.VarChar).Value = Me.tcod.Text

        Try
            Dim cmdBorrar As OdbcCommand = New OdbcCommand("DELETE FROM productos_imagen WHERE prod_id=? ", CONN)
            cmdBorrar.Parameters.Add("", OdbcType.VarChar).Value = Me.tcod.Text
            cmdBorrar.ExecuteNonQuery()
            Dim ms As MemoryStream = New MemoryStream()
            ' The image is re-encoded as JPEG whatever format the source file had.
            pImagenTipo.Image.Save(ms, Imaging.ImageFormat.Jpeg)
            cmd.Parameters.Add("", OdbcType.VarBinary).Value = ms.ToArray()

            cmd.ExecuteNonQuery()

        Catch ex As Exception
            MsgBox("Se produjo el siguiente error: " & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical, "ATENCION")
        End Try


    End Sub
    Private Sub abrir_imagen()
        Dim str_origen As String
        Dim abrir As OpenFileDialog = New OpenFileDialog

        With abrir
            .InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)
            .Filter = "Archivos de imágen(*.jpg)|*.jpg|All Files (*.*)|*.*"
            .FilterIndex = 1
            .RestoreDirectory = True
        End With

        If abrir.ShowDialog() = Windows.Forms.DialogResult.OK Then
            str_origen = abrir.FileName

            ' The file is copied into a new bitmap so it is not kept open, and the previous image is released.
            Dim anterior As Image = pImagenTipo.Image
            Using img As Image = Image.FromFile(str_origen)
                pImagenTipo.Image = New Bitmap(img)
            End Using
            If anterior IsNot Nothing Then anterior.Dispose()
        End If

    End Sub
    Private Sub CargarImagen()
        ' Reads the product's image blob through the shared connection. A missing row or a NULL
        ' value clears the picture box.
        Dim cmd As OdbcCommand = New OdbcCommand("SELECT imagen FROM productos_imagen where prod_id=?  ", CONN)
        cmd.Parameters.Add("", OdbcType.VarChar).Value = Me.tcod.Text
        Dim rdr As OdbcDataReader = cmd.ExecuteReader()

        If rdr.Read() Then
            If Not rdr.IsDBNull(0) Then
                ' GetBytes with a Nothing buffer returns the blob length. The array is declared
                ' with upper bound length - 1, so a 2048-byte image gets exactly 2048 bytes.
                Dim buffer(rdr.GetBytes(0, 0, Nothing, 0, Int32.MaxValue) - 1) As Byte
                rdr.GetBytes(0, 0, buffer, 0, buffer.Length)

                ' The stream is not disposed here because an Image created by Image.FromStream
                ' needs its stream to stay open for the image's lifetime.
                Dim ms As New MemoryStream(buffer)
                Me.pImagenTipo.Image = Image.FromStream(ms)
            Else
                Me.pImagenTipo.Image = Nothing
            End If
        Else
            Me.pImagenTipo.Image = Nothing
        End If
        rdr.Close()
    End Sub

    Private Sub crub_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles crub.SelectedIndexChanged
        ' Choosing a rubro refills the subrubro list with only that rubro's entries. That in turn
        ' cascades to the third-level list through crub2_SelectedIndexChanged.
        Dim crub_id As Integer = Recupero_RUBRO_ID(crub.Text)

        Call LlenoCombo_SUBRUBROS(crub2, crub_id)
    End Sub

    Private Sub crub2_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles crub2.SelectedIndexChanged
        'Llena codigo de 3er rubro
        Dim crub2_id As Integer
        ' The third-level category list is limited to the chosen subrubro.
        crub2_id = Recupero_SUBRUBRO_ID(crub2.Text)
        Call LlenoCombo_SUBRUBROS3(crub3, crub2_id)

    End Sub

    Private Sub bVerStock_Click(sender As System.Object, e As System.EventArgs) Handles bVerStock.Click
        ' With no code entered, there is no product to report on.
        If Me.tcod.Text = "" Then Exit Sub
        Dim Sql_Grilla As String = "SELECT * FROM view_productos_dep WHERE prod_id = ? "
        CrystalReport.AbroReporte_STOCK_UN_PRODUCTO(Sql_Grilla, Me.tcod.Text)
        CrystalReport.Show()
    End Sub

    ''' <summary>
    ''' Sends this product's pending web update (the actualizacion_remota row that Guardar queued)
    ''' to the web shop database now.
    ''' </summary>
    Private Sub bEnviarWeb_Click(sender As System.Object, e As System.EventArgs) Handles bEnviarWeb.Click
        If Not AbroConexionWeb() Then Exit Sub
        ' Setting vProductoID limits the send to this product. Finally clears it again so later
        ' sends are not restricted, and closes the remote connection even when the send fails.
        class_ConexionRemota.vProductoID = Me.tcod.Text
        Try
            class_ConexionRemota.Enviar_Productos_OS_COMMERCE()
            MsgBox("Proceso de envio a la web finalizado", MsgBoxStyle.Information, vsistema_nombre)
        Catch ex As Exception
            MsgBox("Se produjo el siguiente error: " & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical, vsistema_nombre)
        Finally
            class_ConexionRemota.vProductoID = ""
            class_ConexionRemota.CerrarConexion_Remota()
        End Try
    End Sub

    ''' <summary>Shows the name the web shop holds for this product's alternative code.</summary>
    Private Sub bVerRemoto_Click(sender As System.Object, e As System.EventArgs) Handles bVerRemoto.Click
        If Not AbroConexionWeb() Then Exit Sub
        Dim vDescripcion As String = ""
        ' Recupero_Descripcion_REMOTA resets the shared table itself; the last row read gives the name.
        class_ConexionRemota.vDataTable.Clear()
        Try
            ' An empty result means the alternative code was not found in the web shop.
            vDescripcion = class_ConexionRemota.Recupero_Descripcion_REMOTA(Me.tcodalt.Text)
            If vDescripcion = "" Then
                MsgBox("El codigo " & Me.tcodalt.Text & " no existe en la web", MsgBoxStyle.Exclamation, vsistema_nombre)
            Else
                MsgBox("Producto en la web: " & vDescripcion, MsgBoxStyle.Information, vsistema_nombre)
            End If
        Catch ex As Exception
            MsgBox("Se produjo el siguiente error: " & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical, vsistema_nombre)
        Finally
            class_ConexionRemota.CerrarConexion_Remota()
        End Try
    End Sub

    ''' <summary>
    ''' Opens the remote web database with the host, database and credentials from the central
    ''' configuration. Returns False after telling the user when no connection was made. Both web
    ''' buttons stop early in that case.
    ''' </summary>
    Private Function AbroConexionWeb() As Boolean
        class_ConexionRemota.AbrirConexion_Remota(inicioCentral.com_host_usu, inicioCentral.com_host_pas, inicioCentral.com_host, inicioCentral.com_host_db)
        If Not class_ConexionRemota.EstaConectadaBaseRemota() Then
            MsgBox("No se pudo conectar a la base de datos de la web: " & inicioCentral.com_host & " - " & inicioCentral.com_host_db, MsgBoxStyle.Critical, vsistema_nombre)
            Return False
        End If
        Return True
    End Function
End Class
