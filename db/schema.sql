-- Schema of lannenexadministrativo (central database) and of the branch database lannenex:
-- every table and column the program reads or writes. Loaded by db/start.sh.
SET NAMES utf8mb4;
DROP DATABASE IF EXISTS lannenexadministrativo;
CREATE DATABASE lannenexadministrativo CHARACTER SET utf8mb4 COLLATE utf8mb4_general_ci;
USE lannenexadministrativo;
CREATE TABLE actualizacion (
  id_actualizacion INT NOT NULL AUTO_INCREMENT,
  status INT DEFAULT 1,
  tipo VARCHAR(100),
  version VARCHAR(255),
  PRIMARY KEY (id_actualizacion)
);
CREATE TABLE actualizacionsucursal (
  id_actualizacionsucursal INT NOT NULL AUTO_INCREMENT,
  id_actualizacion INT,
  id_sucursal INT,
  status INT DEFAULT 1,
  PRIMARY KEY (id_actualizacionsucursal)
);
CREATE TABLE anticipos (
  id_anticipos INT NOT NULL AUTO_INCREMENT,
  id_pedidoespecial INT,
  id_pedidoespecialsucursal INT,
  id_sucursal INT,
  id_sucursalactualiza INT,
  id_tipopagoventa INT,
  id_usuario INT,
  id_usuarioactualiza INT,
  id_usuariosucursal INT,
  actualizacion DATETIME,
  anticipo DECIMAL(18,4) DEFAULT 0,
  fechaalta DATETIME DEFAULT CURRENT_TIMESTAMP,
  oxxo INT DEFAULT 0,
  status INT DEFAULT 1,
  PRIMARY KEY (id_anticipos)
);
CREATE TABLE area (
  id_area INT NOT NULL AUTO_INCREMENT,
  id_sucursalproveedor INT,
  area VARCHAR(255),
  status INT DEFAULT 1,
  PRIMARY KEY (id_area)
);
CREATE TABLE articulo (
  id_articulo INT NOT NULL AUTO_INCREMENT,
  id_anaquel INT,
  id_familia INT,
  id_grupoarticulo INT,
  id_linea INT,
  id_tipoarticulo INT,
  id_tipoinventario INT,
  id_tipomedidaarticulo INT,
  id_unidad INT,
  actualizacion DATETIME,
  cantidad_ticket DECIMAL(18,4) DEFAULT 0,
  clave VARCHAR(100),
  cobro INT DEFAULT 0,
  compraproveedorsuc INT DEFAULT 0,
  compuesto INT DEFAULT 0,
  congelado INT DEFAULT 0,
  costo DECIMAL(18,4) DEFAULT 0,
  costopactoprov DECIMAL(18,4) DEFAULT 0,
  descripcion_ticket VARCHAR(500),
  esprodconv INT DEFAULT 0,
  fechaalta DATETIME DEFAULT CURRENT_TIMESTAMP,
  identificador VARCHAR(255),
  imagen LONGBLOB,
  merma INT DEFAULT 0,
  mostrarpantalla INT DEFAULT 0,
  nombre VARCHAR(255),
  orden INT DEFAULT 0,
  ordenconcentrado INT DEFAULT 0,
  precioventa DECIMAL(18,4) DEFAULT 0,
  produccion INT DEFAULT 0,
  produccioncomisariato INT DEFAULT 0,
  produccionsucursal INT DEFAULT 0,
  puntos DECIMAL(18,4) DEFAULT 0,
  status INT DEFAULT 1,
  venta INT DEFAULT 0,
  ventaexterna INT DEFAULT 0,
  centrocostos VARCHAR(255),
  PRIMARY KEY (id_articulo)
);
CREATE TABLE articulo_no_inventario (
  id_articulo INT NOT NULL AUTO_INCREMENT,
  fechaalta DATETIME DEFAULT CURRENT_TIMESTAMP,
  nombre VARCHAR(255),
  status INT DEFAULT 1,
  PRIMARY KEY (id_articulo)
);
CREATE TABLE articulocodigobarra (
  id_articulocodigobarra INT NOT NULL AUTO_INCREMENT,
  id_articulo INT,
  id_unidad INT,
  cantidad DECIMAL(18,4) DEFAULT 0,
  codigobarra VARCHAR(100),
  compraexterna INT DEFAULT 0,
  comprainterna INT DEFAULT 0,
  status INT DEFAULT 1,
  ventaexterna INT DEFAULT 0,
  ventainterna INT DEFAULT 0,
  PRIMARY KEY (id_articulocodigobarra)
);
CREATE TABLE articuloconversion (
  id_articuloconversion INT NOT NULL AUTO_INCREMENT,
  id_articulo INT,
  id_articuloconvertir INT,
  actualizacion DATETIME,
  fechaalta DATETIME DEFAULT CURRENT_TIMESTAMP,
  status INT DEFAULT 1,
  PRIMARY KEY (id_articuloconversion)
);
CREATE TABLE articuloconversionligado (
  id_articuloconversionligado INT NOT NULL AUTO_INCREMENT,
  id_articuloconversion INT,
  id_articuloligado INT,
  rango DECIMAL(18,4) DEFAULT 0,
  status INT DEFAULT 1,
  PRIMARY KEY (id_articuloconversionligado)
);
CREATE TABLE articulodetalle (
  id_articulodetalle INT NOT NULL AUTO_INCREMENT,
  id_articulo INT,
  PRIMARY KEY (id_articulodetalle)
);
CREATE TABLE articuloinventariosucursal (
  id_articuloinventariosucursal INT NOT NULL AUTO_INCREMENT,
  id_articulo INT,
  id_sucursal INT,
  id_sucursalinventario INT,
  actualizacion DATETIME,
  fechaalta DATETIME DEFAULT CURRENT_TIMESTAMP,
  reporte INT DEFAULT 0,
  status INT DEFAULT 1,
  PRIMARY KEY (id_articuloinventariosucursal)
);
CREATE TABLE articuloinventariotransferencia (
  id_articuloinventariotransferencia INT NOT NULL AUTO_INCREMENT,
  id_articulo INT,
  id_sucursal INT,
  actualizacion DATETIME,
  existencia DECIMAL(18,4) DEFAULT 0,
  fechaalta DATETIME DEFAULT CURRENT_TIMESTAMP,
  status INT DEFAULT 1,
  PRIMARY KEY (id_articuloinventariotransferencia)
);
CREATE TABLE articulonomina (
  id_articulonomina INT NOT NULL AUTO_INCREMENT,
  id_articulo INT,
  periodicidad INT DEFAULT 0,
  PRIMARY KEY (id_articulonomina)
);
CREATE TABLE articulonominamovimiento (
  id_articulonominamovimiento INT NOT NULL AUTO_INCREMENT,
  id_articulo INT,
  cantidad DECIMAL(18,4) DEFAULT 0,
  centrocostos VARCHAR(255),
  fechafin DATETIME,
  fechainicio DATE,
  status INT DEFAULT 1,
  PRIMARY KEY (id_articulonominamovimiento)
);
CREATE TABLE articuloporcentajemerma (
  id_articuloporcentajemerma INT NOT NULL AUTO_INCREMENT,
  id_articulo INT,
  porcentaje DECIMAL(18,4) DEFAULT 0,
  status INT DEFAULT 1,
  PRIMARY KEY (id_articuloporcentajemerma)
);
CREATE TABLE articuloporsucursal (
  id_articuloporsucursal INT NOT NULL AUTO_INCREMENT,
  id_articulo INT,
  id_sucursal INT,
  actualizacion DATETIME,
  fechaalta DATETIME DEFAULT CURRENT_TIMESTAMP,
  status INT DEFAULT 1,
  PRIMARY KEY (id_articuloporsucursal)
);
CREATE TABLE articuloproduccioncambio (
  id_articuloproduccion INT NOT NULL AUTO_INCREMENT,
  id_articulo INT,
  id_articulocambio INT,
  PRIMARY KEY (id_articuloproduccion)
);
CREATE TABLE articuloproduccionligado (
  id_articuloproduccion INT NOT NULL AUTO_INCREMENT,
  id_articuloligado INT,
  PRIMARY KEY (id_articuloproduccion)
);
CREATE TABLE articulopronosticos (
  id_articulopronosticos INT NOT NULL AUTO_INCREMENT,
  id_articulo INT,
  id_sucursal INT,
  _10_a_1 DECIMAL(18,4) DEFAULT 0,
  _1_a_4 DECIMAL(18,4) DEFAULT 0,
  _4_a_6 DECIMAL(18,4) DEFAULT 0,
  disponible DECIMAL(18,4) DEFAULT 0,
  extra INT DEFAULT 0,
  fechaalta DATETIME DEFAULT CURRENT_TIMESTAMP,
  merma INT DEFAULT 0,
  producidos DECIMAL(18,4) DEFAULT 0,
  status INT DEFAULT 1,
  total DECIMAL(18,4) DEFAULT 0,
  trasp_ent DECIMAL(18,4) DEFAULT 0,
  trasp_sal DECIMAL(18,4) DEFAULT 0,
  vendidos DECIMAL(18,4) DEFAULT 0,
  PRIMARY KEY (id_articulopronosticos)
);
CREATE TABLE articuloproveedor (
  id_articuloproveedor INT NOT NULL AUTO_INCREMENT,
  id_articulo INT,
  id_proveedor INT,
  id_proveedortipoarticulo INT,
  actualizacion DATETIME,
  fechaalta DATETIME DEFAULT CURRENT_TIMESTAMP,
  principal INT DEFAULT 0,
  status INT DEFAULT 1,
  PRIMARY KEY (id_articuloproveedor)
);
CREATE TABLE articulorango (
  id_articulorango INT NOT NULL AUTO_INCREMENT,
  id_articulo INT,
  id_unidad INT,
  actualizacion DATETIME,
  fechaalta DATETIME DEFAULT CURRENT_TIMESTAMP,
  rango DECIMAL(18,4) DEFAULT 0,
  status INT DEFAULT 1,
  almacen VARCHAR(255),
  PRIMARY KEY (id_articulorango)
);
CREATE TABLE articulorangoproduccion (
  id_articulorangoproduccion INT NOT NULL AUTO_INCREMENT,
  id_articulo INT,
  id_unidad INT,
  actualizacion DATETIME,
  fechaalta DATETIME DEFAULT CURRENT_TIMESTAMP,
  rango DECIMAL(18,4) DEFAULT 0,
  status INT DEFAULT 1,
  ventaalmacen INT DEFAULT 0,
  PRIMARY KEY (id_articulorangoproduccion)
);
CREATE TABLE articulorangosucursal (
  id_articulorangosucursal INT NOT NULL AUTO_INCREMENT,
  id_articulo INT,
  id_sucursal INT,
  id_unidad INT,
  rango DECIMAL(18,4) DEFAULT 0,
  status INT DEFAULT 1,
  PRIMARY KEY (id_articulorangosucursal)
);
CREATE TABLE articulosunidadesventa (
  id_articulosunidadesventa INT NOT NULL AUTO_INCREMENT,
  id_articulo INT,
  id_unidadentradaprincipal INT,
  id_unidadentradasecundario INT,
  status INT DEFAULT 1,
  PRIMARY KEY (id_articulosunidadesventa)
);
CREATE TABLE asistencias_encargadoop (
  id_asistencias_encargadoop INT NOT NULL AUTO_INCREMENT,
  id_sucursal INT,
  id_usuario INT,
  fechaalta DATETIME DEFAULT CURRENT_TIMESTAMP,
  hora_entrada DATETIME,
  hora_salida DATETIME,
  PRIMARY KEY (id_asistencias_encargadoop)
);
CREATE TABLE auditoria (
  id_auditoria INT NOT NULL AUTO_INCREMENT,
  id_sucursal INT,
  id_usuario INT,
  id_usuariosucursal INT,
  fechaalta DATETIME DEFAULT CURRENT_TIMESTAMP,
  movimiento VARCHAR(255),
  sistema VARCHAR(255),
  status INT DEFAULT 1,
  ventana VARCHAR(255),
  PRIMARY KEY (id_auditoria)
);
CREATE TABLE aumentopedido (
  id_aumentopedido INT NOT NULL AUTO_INCREMENT,
  id_area INT,
  id_festivo INT,
  id_sucursal INT,
  id_usuario INT,
  fecha_fin DATETIME,
  fecha_inicio DATETIME,
  fechaalta DATETIME DEFAULT CURRENT_TIMESTAMP,
  status INT DEFAULT 1,
  PRIMARY KEY (id_aumentopedido)
);
CREATE TABLE aumentopedido_detalle (
  id_aumentopedido_detalle INT NOT NULL AUTO_INCREMENT,
  id_articulo INT,
  id_festivo INT,
  id_sucursal INT,
  aumento DECIMAL(18,4) DEFAULT 0,
  status INT DEFAULT 1,
  tipoaumento INT DEFAULT 0,
  PRIMARY KEY (id_aumentopedido_detalle)
);
CREATE TABLE aumentopedidopan (
  id_aumentopedidopan INT NOT NULL AUTO_INCREMENT,
  id_articulo INT,
  id_sucursal INT,
  id_usuario INT,
  cantidad DECIMAL(18,4) DEFAULT 0,
  fecha_alta DATE,
  fecha_fin DATETIME,
  fecha_inicio DATETIME,
  status INT DEFAULT 1,
  tipo_aumento VARCHAR(100),
  PRIMARY KEY (id_aumentopedidopan)
);
CREATE TABLE aumentopedidopan_historico (
  id_aumentopedidopan_historico INT NOT NULL AUTO_INCREMENT,
  id_articulo INT,
  id_sucursal INT,
  id_usuario INT,
  cantidad DECIMAL(18,4) DEFAULT 0,
  fecha_alta DATE,
  fecha_fin DATETIME,
  fecha_inicio DATETIME,
  status INT DEFAULT 1,
  tipo_aumento VARCHAR(100),
  PRIMARY KEY (id_aumentopedidopan_historico)
);
CREATE TABLE bitacora (
  id_bitacora INT NOT NULL AUTO_INCREMENT,
  id_registro INT,
  id_sucursal INT,
  id_usuario INT,
  id_usuariosucursal INT,
  accion VARCHAR(255),
  fecha DATETIME,
  tabla VARCHAR(100),
  usuario VARCHAR(255),
  PRIMARY KEY (id_bitacora)
);
CREATE TABLE caja (
  id_caja INT NOT NULL AUTO_INCREMENT,
  id_sucursal INT NOT NULL DEFAULT 0,
  corte INT DEFAULT 0,
  fechaalta DATETIME DEFAULT CURRENT_TIMESTAMP,
  fechacorte DATETIME,
  status INT DEFAULT 1,
  totalmostrador DECIMAL(18,4) DEFAULT 0,
  totaltelefono DECIMAL(18,4) DEFAULT 0,
  totalconsumos DECIMAL(18,4) DEFAULT 0,
  totaltodopagado DECIMAL(18,4) DEFAULT 0,
  PRIMARY KEY (id_caja, id_sucursal)
);
CREATE TABLE cajamovimiento (
  id_movimientocaja INT NOT NULL AUTO_INCREMENT,
  id_autoriza INT,
  id_autorizasucursal INT,
  id_caja INT,
  id_cajasucursal INT,
  id_sucursal INT,
  id_tipomovimientocaja INT,
  id_tipoventa INT,
  id_usuario INT,
  id_usuariosucursal INT,
  cantidad DECIMAL(18,4) DEFAULT 0,
  fechaalta DATETIME DEFAULT CURRENT_TIMESTAMP,
  status INT DEFAULT 1,
  PRIMARY KEY (id_movimientocaja)
);
CREATE TABLE cajaturno (
  id_cajaturno INT NOT NULL AUTO_INCREMENT,
  id_caja INT,
  id_cajasucursal INT,
  id_sucursal INT,
  fechaalta DATETIME DEFAULT CURRENT_TIMESTAMP,
  finturno INT DEFAULT 0,
  status INT DEFAULT 1,
  PRIMARY KEY (id_cajaturno)
);
CREATE TABLE callcenter (
  idcallcenter INT NOT NULL AUTO_INCREMENT,
  actualizacion DATETIME,
  color_bolsa VARCHAR(255),
  color_cancelado VARCHAR(255),
  color_cobrado VARCHAR(255),
  color_finalizado VARCHAR(255),
  color_proceso VARCHAR(255),
  color_recibido VARCHAR(255),
  color_ruta VARCHAR(255),
  columna1 DECIMAL(18,4) DEFAULT 0,
  columna2 DECIMAL(18,4) DEFAULT 0,
  columna3 DECIMAL(18,4) DEFAULT 0,
  columna4 DECIMAL(18,4) DEFAULT 0,
  columna5 DECIMAL(18,4) DEFAULT 0,
  fechaalta DATETIME DEFAULT CURRENT_TIMESTAMP,
  status INT DEFAULT 1,
  timer INT DEFAULT 0,
  PRIMARY KEY (idcallcenter)
);
CREATE TABLE callcenter_status_pedidos (
  id_callcenter_status_pedidos INT NOT NULL AUTO_INCREMENT,
  id_tipoventa INT,
  id_venta INT,
  id_ventasucursal INT,
  id_ventatmp INT,
  id_ventatmpsucursal INT,
  contiempo INT DEFAULT 0,
  fechaalta DATETIME DEFAULT CURRENT_TIMESTAMP,
  fechabolsa DATETIME,
  fechacancela DATETIME,
  fechaimprime DATETIME,
  fecharecibe DATETIME,
  fecharegreso DATETIME,
  fechasalida DATETIME,
  PRIMARY KEY (id_callcenter_status_pedidos)
);
CREATE TABLE callcenterencuesta (
  id_callcenterencuesta INT NOT NULL AUTO_INCREMENT,
  id_cliente INT,
  id_clientesucursal INT,
  id_sucursal INT,
  id_sucursalactualiza INT,
  id_usuario INT,
  id_usuariosucursal INT,
  actualizacion DATETIME,
  fechaalta DATETIME DEFAULT CURRENT_TIMESTAMP,
  status INT DEFAULT 1,
  PRIMARY KEY (id_callcenterencuesta)
);
CREATE TABLE callcenterquejas (
  id_callcenterquejas INT NOT NULL AUTO_INCREMENT,
  id_sucursal INT,
  id_sucursalactualiza INT,
  id_sucursalqueja INT,
  id_tipoqueja INT,
  id_tipotiempo INT,
  id_usuario INT,
  id_usuarioactualiza INT,
  id_usuariosucursal INT,
  id_usuariosucursalactualiza INT,
  actualizacion DATETIME,
  cliente VARCHAR(255),
  fechaalta DATETIME DEFAULT CURRENT_TIMESTAMP,
  folio VARCHAR(100),
  inconformidad TEXT,
  pedido VARCHAR(255),
  solucion TEXT,
  status INT DEFAULT 1,
  sucursal VARCHAR(255),
  telefono VARCHAR(255),
  PRIMARY KEY (id_callcenterquejas)
);
CREATE TABLE catalogos (
  id_catalogos INT NOT NULL AUTO_INCREMENT,
  administrativo INT DEFAULT 0,
  fechaalta DATETIME DEFAULT CURRENT_TIMESTAMP,
  nombre VARCHAR(255),
  status INT DEFAULT 1,
  PRIMARY KEY (id_catalogos)
);
CREATE TABLE categoriaarticulo (
  id_categoriaarticulo INT NOT NULL AUTO_INCREMENT,
  categoria VARCHAR(255),
  status INT DEFAULT 1,
  PRIMARY KEY (id_categoriaarticulo)
);
CREATE TABLE categoriasarticulosdetalle (
  id_categoriasarticulosdetalle INT NOT NULL AUTO_INCREMENT,
  id_articulo INT,
  id_categoriaarticulo INT,
  status INT DEFAULT 1,
  PRIMARY KEY (id_categoriasarticulosdetalle)
);
CREATE TABLE ciudad (
  id_ciudad INT NOT NULL AUTO_INCREMENT,
  ciudad VARCHAR(255),
  id_estado INT,
  fechaalta DATETIME DEFAULT CURRENT_TIMESTAMP,
  status INT DEFAULT 1,
  actualizacion DATETIME,
  PRIMARY KEY (id_ciudad)
);
CREATE TABLE cliente (
  id_cliente INT NOT NULL AUTO_INCREMENT,
  id_clienteremoto INT,
  id_colonia INT,
  id_coloniasucursal INT,
  id_sucursal INT NOT NULL DEFAULT 0,
  id_sucursalactualiza INT,
  id_telefono INT,
  id_telefonosucursal INT,
  actualizacion DATETIME,
  apellido VARCHAR(255),
  calle VARCHAR(255),
  comentario VARCHAR(500),
  detalles TEXT,
  email VARCHAR(255),
  extension VARCHAR(255),
  fechaalta DATETIME DEFAULT CURRENT_TIMESTAMP,
  interior VARCHAR(255),
  nombre VARCHAR(255),
  numero VARCHAR(100),
  status INT DEFAULT 1,
  PRIMARY KEY (id_cliente, id_sucursal)
);
CREATE TABLE cliente_app (
  id_cliente_app INT NOT NULL AUTO_INCREMENT,
  id_clienteremoto INT,
  id_sucursal INT,
  id_telefonoremoto INT,
  id_telefonosucursal INT,
  calle VARCHAR(255),
  nombre VARCHAR(255),
  PRIMARY KEY (id_cliente_app)
);
CREATE TABLE cliente_web (
  id_cliente_web INT NOT NULL AUTO_INCREMENT,
  id_sucursal INT,
  apellido VARCHAR(255),
  nombre VARCHAR(255),
  PRIMARY KEY (id_cliente_web)
);
CREATE TABLE codigobarra (
  id_codigobarra INT NOT NULL AUTO_INCREMENT,
  id_articulo INT,
  id_lote INT,
  id_tipoetiqueta INT,
  codigo VARCHAR(100),
  fechaalta DATETIME DEFAULT CURRENT_TIMESTAMP,
  status INT DEFAULT 1,
  PRIMARY KEY (id_codigobarra)
);
CREATE TABLE codigobarra_detalle (
  id_codigobarra_detalle INT NOT NULL AUTO_INCREMENT,
  id_codigobarra INT,
  id_codigobarracompone INT,
  id_sucursal INT,
  actualizacion DATETIME,
  codigobarracompone VARCHAR(255),
  fechaalta DATETIME DEFAULT CURRENT_TIMESTAMP,
  status INT DEFAULT 1,
  PRIMARY KEY (id_codigobarra_detalle)
);
CREATE TABLE codigosdebarras (
  id_codigobarras INT NOT NULL AUTO_INCREMENT,
  id_articulo INT,
  id_lote INT,
  codigo VARCHAR(100),
  fechaalta DATETIME DEFAULT CURRENT_TIMESTAMP,
  status INT DEFAULT 1,
  tabla VARCHAR(100),
  tipoetiqueta VARCHAR(100),
  PRIMARY KEY (id_codigobarras)
);
CREATE TABLE colonia (
  id_colonia INT NOT NULL AUTO_INCREMENT,
  id_color INT,
  id_cp INT,
  id_cpsucursal INT,
  id_sucursal INT NOT NULL DEFAULT 0,
  id_sucursalactualiza INT,
  id_sucursalalta INT,
  actualizacion DATETIME,
  costoenvio DECIMAL(18,4) DEFAULT 0,
  fechaalta DATETIME DEFAULT CURRENT_TIMESTAMP,
  nombre VARCHAR(255),
  status INT DEFAULT 1,
  PRIMARY KEY (id_colonia, id_sucursal)
);
CREATE TABLE coloniaporsucursal (
  id_coloniaporsucursal INT NOT NULL AUTO_INCREMENT,
  id_colonia INT,
  id_coloniasucursal INT,
  id_sucursal INT,
  actualizacion DATETIME,
  fechaalta DATETIME DEFAULT CURRENT_TIMESTAMP,
  status INT DEFAULT 1,
  PRIMARY KEY (id_coloniaporsucursal)
);
CREATE TABLE color (
  id_color INT NOT NULL AUTO_INCREMENT,
  actualizacion DATETIME,
  fechaalta DATETIME DEFAULT CURRENT_TIMESTAMP,
  fondo INT DEFAULT 0,
  fuente INT DEFAULT 0,
  nombre VARCHAR(255),
  status INT DEFAULT 1,
  PRIMARY KEY (id_color)
);
CREATE TABLE compensacion (
  id_compensacion INT NOT NULL AUTO_INCREMENT,
  id_sucursal INT NOT NULL DEFAULT 0,
  id_sucursalcompensacion INT,
  id_usuario INT,
  id_usuariosucursal INT,
  fechaalta DATETIME DEFAULT CURRENT_TIMESTAMP,
  fechafinal DATETIME,
  fechainicio DATETIME,
  status INT DEFAULT 1,
  PRIMARY KEY (id_compensacion, id_sucursal)
);
CREATE TABLE compensaciondetalle (
  id_compensaciondetalle INT NOT NULL AUTO_INCREMENT,
  id_articulo INT,
  id_compensacion INT,
  id_compensacionsucursal INT,
  id_sucursal INT,
  id_usuario INT,
  id_usuariosucursal INT,
  cantidad DECIMAL(18,4) DEFAULT 0,
  costo DECIMAL(18,4) DEFAULT 0,
  fechaalta DATETIME DEFAULT CURRENT_TIMESTAMP,
  fechacompensacion DATETIME,
  status INT DEFAULT 1,
  PRIMARY KEY (id_compensaciondetalle)
);
CREATE TABLE compra (
  id_compra INT NOT NULL AUTO_INCREMENT,
  id_proveedor INT,
  id_sucursal INT NOT NULL DEFAULT 0,
  id_sucursalactualiza INT,
  id_tipocompra INT,
  id_tipopagocompra INT,
  id_tipoplazocompra INT,
  id_usuarioactualiza INT,
  id_usuarioactualizasucursal INT,
  id_usuarioalta INT,
  id_usuarioaltasucursal INT,
  id_usuariocancela INT,
  id_usuariocancelasucursal INT,
  actualizacion DATETIME,
  descuento DECIMAL(18,4) DEFAULT 0,
  factura VARCHAR(100),
  facturado INT DEFAULT 0,
  fechaalta DATETIME DEFAULT CURRENT_TIMESTAMP,
  fechacancela DATETIME,
  folio VARCHAR(100),
  iva DECIMAL(18,4) DEFAULT 0,
  motivocancelacion VARCHAR(500),
  observaciones VARCHAR(500),
  status INT DEFAULT 1,
  subtotal DECIMAL(18,4) DEFAULT 0,
  total DECIMAL(18,4) DEFAULT 0,
  PRIMARY KEY (id_compra, id_sucursal)
);
CREATE TABLE compradetalle (
  id_compradetalle INT NOT NULL AUTO_INCREMENT,
  id_articulo INT,
  id_autorizacioncosto INT,
  id_compra INT,
  id_comprasucursal INT,
  id_iva INT,
  id_sucursal INT NOT NULL DEFAULT 0,
  id_tipoarticulo INT,
  id_tipodescuento INT,
  id_unidadcantidad INT,
  id_unidadpieza INT,
  actualizacion DATETIME,
  cantidad DECIMAL(18,4),
  cantidadtotal DECIMAL(18,4) DEFAULT 0,
  descuento DECIMAL(18,4) DEFAULT 0,
  importe DECIMAL(18,4) DEFAULT 0,
  iva DECIMAL(18,4) DEFAULT 0,
  pieza DECIMAL(18,4),
  preciounitario DECIMAL(18,4) DEFAULT 0,
  rango DECIMAL(18,4),
  status INT DEFAULT 1,
  PRIMARY KEY (id_compradetalle, id_sucursal)
);
CREATE TABLE compragasto (
  id_compragasto INT NOT NULL AUTO_INCREMENT,
  id_gastoempresa INT,
  id_proveedor INT,
  id_sucursal INT NOT NULL DEFAULT 0,
  id_tipopagocompra INT,
  id_usuarioactualiza INT,
  id_usuarioactualizasucursal INT,
  id_usuariocancela INT,
  id_usuariocancelasucursal INT,
  actualizacion DATETIME,
  descuento DECIMAL(18,4) DEFAULT 0,
  factura VARCHAR(100),
  facturado INT DEFAULT 0,
  fechaalta DATETIME DEFAULT CURRENT_TIMESTAMP,
  fechacancela DATETIME,
  fechapago DATETIME,
  folio VARCHAR(100),
  iva DECIMAL(18,4) DEFAULT 0,
  observaciones VARCHAR(500),
  status INT DEFAULT 1,
  subtotal DECIMAL(18,4) DEFAULT 0,
  total DECIMAL(18,4) DEFAULT 0,
  PRIMARY KEY (id_compragasto, id_sucursal)
);
CREATE TABLE compragastodetalle (
  id_compragastodetalle INT NOT NULL AUTO_INCREMENT,
  id_compragasto INT,
  id_compragastosucursal INT,
  id_gasto INT,
  id_gastoempresa INT,
  id_iva INT,
  id_sucursal INT,
  id_tipodescuento INT,
  actualizacion DATETIME,
  cantidad DECIMAL(18,4) DEFAULT 0,
  descuento DECIMAL(18,4) DEFAULT 0,
  importe DECIMAL(18,4) DEFAULT 0,
  iva DECIMAL(18,4) DEFAULT 0,
  status INT DEFAULT 1,
  PRIMARY KEY (id_compragastodetalle)
);
CREATE TABLE compragastosucursal (
  id_compragastosucursal INT NOT NULL AUTO_INCREMENT,
  id_gastoempresa INT,
  id_proveedor INT,
  id_sucursal INT,
  id_tipopagocompra INT,
  descuento DECIMAL(18,4) DEFAULT 0,
  factura VARCHAR(100),
  facturado INT DEFAULT 0,
  fechaalta DATETIME DEFAULT CURRENT_TIMESTAMP,
  fechapago DATETIME,
  folio VARCHAR(100),
  iva DECIMAL(18,4) DEFAULT 0,
  observaciones VARCHAR(500),
  status INT DEFAULT 1,
  subtotal DECIMAL(18,4) DEFAULT 0,
  total DECIMAL(18,4) DEFAULT 0,
  PRIMARY KEY (id_compragastosucursal)
);
CREATE TABLE compragastosucursaldetalle (
  id_compragastosucursaldetalle INT NOT NULL AUTO_INCREMENT,
  id_compragastosucursal INT,
  id_compragastosucursalalta INT,
  id_gasto INT,
  id_gastoempresa INT,
  id_iva INT,
  id_sucursal INT,
  id_tipodescuento INT,
  actualizacion DATETIME,
  cantidad DECIMAL(18,4) DEFAULT 0,
  descuento DECIMAL(18,4) DEFAULT 0,
  importe DECIMAL(18,4) DEFAULT 0,
  iva DECIMAL(18,4) DEFAULT 0,
  status INT DEFAULT 1,
  PRIMARY KEY (id_compragastosucursaldetalle)
);
CREATE TABLE comprainterna (
  id_comprainterna INT NOT NULL AUTO_INCREMENT,
  id_sucursal INT,
  id_usuariocompra INT,
  id_usuariocomprasucursal INT,
  id_ventainterna INT,
  id_ventainternasucursal INT,
  detalle VARCHAR(500),
  fechaalta DATETIME DEFAULT CURRENT_TIMESTAMP,
  pagototal DECIMAL(18,4) DEFAULT 0,
  status INT DEFAULT 1,
  PRIMARY KEY (id_comprainterna)
);
CREATE TABLE comprainternadetalle (
  id_comprainternadetalle INT NOT NULL AUTO_INCREMENT,
  id_articulo INT,
  id_comprainterna INT,
  id_sucursal INT,
  cantidad DECIMAL(18,4) DEFAULT 0,
  cantidadtotal DECIMAL(18,4) DEFAULT 0,
  status INT DEFAULT 1,
  PRIMARY KEY (id_comprainternadetalle)
);
CREATE TABLE compraorden (
  id_compraorden INT NOT NULL AUTO_INCREMENT,
  id_proveedor INT,
  id_sucursal INT,
  fechacreada DATETIME,
  PRIMARY KEY (id_compraorden)
);
CREATE TABLE compraordendetalle (
  id_compraordendetalle INT NOT NULL AUTO_INCREMENT,
  id_compraorden INT,
  id_faltante INT,
  id_sucursal INT,
  costo DECIMAL(18,4) DEFAULT 0,
  PRIMARY KEY (id_compraordendetalle)
);
CREATE TABLE compraprecioarticulo (
  id_compraprecioarticulo INT NOT NULL AUTO_INCREMENT,
  id_articulo INT,
  id_proveedor INT,
  id_proveedorsucursal INT,
  id_sucursal INT NOT NULL DEFAULT 0,
  actualizacion DATETIME,
  cantidad DECIMAL(18,4) DEFAULT 0,
  fechaalta DATETIME DEFAULT CURRENT_TIMESTAMP,
  justificacion VARCHAR(500),
  preciounitario DECIMAL(18,4) DEFAULT 0,
  status INT DEFAULT 1,
  PRIMARY KEY (id_compraprecioarticulo, id_sucursal)
);
CREATE TABLE comprasucursaldetalle (
  id_comprasucursaldetalle INT NOT NULL AUTO_INCREMENT,
  actualizacion DATETIME,
  importe DECIMAL(18,4) DEFAULT 0,
  iva DECIMAL(18,4) DEFAULT 0,
  status INT DEFAULT 1,
  PRIMARY KEY (id_comprasucursaldetalle)
);
CREATE TABLE compraunidad (
  id_compraunidad INT NOT NULL AUTO_INCREMENT,
  id_articulo INT,
  id_proveedor INT,
  id_sucursal INT,
  id_unidad INT,
  id_unidadpiezas INT,
  actualizacion DATETIME,
  fechaalta DATETIME DEFAULT CURRENT_TIMESTAMP,
  piezas DECIMAL(18,4) DEFAULT 0,
  rango DECIMAL(18,4) DEFAULT 0,
  status INT DEFAULT 1,
  PRIMARY KEY (id_compraunidad)
);
CREATE TABLE compuestodetalle (
  id_compuestodetalle INT NOT NULL AUTO_INCREMENT,
  id_articulo INT,
  id_articulocompuesto INT,
  actualizacion DATETIME,
  cantidad DECIMAL(18,4) DEFAULT 0,
  fechaalta DATETIME DEFAULT CURRENT_TIMESTAMP,
  porcconvporcomp DECIMAL(18,4) DEFAULT 0,
  status INT DEFAULT 1,
  PRIMARY KEY (id_compuestodetalle)
);
CREATE TABLE compuestodetallecambio (
  id_compuestodetallecambio INT NOT NULL AUTO_INCREMENT,
  id_articulo INT,
  id_compuestodetalle INT,
  actualizacion DATETIME,
  cantidad DECIMAL(18,4) DEFAULT 0,
  fechaalta DATETIME DEFAULT CURRENT_TIMESTAMP,
  status INT DEFAULT 1,
  PRIMARY KEY (id_compuestodetallecambio)
);
CREATE TABLE configuraciones (
  id_configuraciones INT NOT NULL AUTO_INCREMENT,
  diacorte VARCHAR(255),
  estatuscompra INT DEFAULT 0,
  horarecepcion TIME,
  PRIMARY KEY (id_configuraciones)
);
CREATE TABLE configuracionesauditoria (
  id_configuracionesauditoria INT NOT NULL AUTO_INCREMENT,
  configuracion VARCHAR(255),
  descripcion VARCHAR(500),
  valor VARCHAR(255),
  PRIMARY KEY (id_configuracionesauditoria)
);
CREATE TABLE configuracionmediciones (
  id_configuracionmediciones INT NOT NULL AUTO_INCREMENT,
  id_sucursal INT,
  consumo1 DECIMAL(18,4) DEFAULT 0,
  consumo2 DECIMAL(18,4) DEFAULT 0,
  costo DECIMAL(18,4) DEFAULT 0,
  fechaalta DATETIME DEFAULT CURRENT_TIMESTAMP,
  fechamodificacion DATETIME,
  holgura1 DECIMAL(18,4) DEFAULT 0,
  holgura2 DECIMAL(18,4) DEFAULT 0,
  servicio DECIMAL(18,4) DEFAULT 0,
  PRIMARY KEY (id_configuracionmediciones)
);
CREATE TABLE consultasql (
  id_consultasql INT NOT NULL AUTO_INCREMENT,
  id_sucursalenviar INT,
  enviado INT DEFAULT 0,
  tabla VARCHAR(100),
  PRIMARY KEY (id_consultasql)
);
CREATE TABLE contrarecibo (
  id_contrarecibo INT NOT NULL AUTO_INCREMENT,
  id_proveedor INT,
  id_sucursalfactura INT,
  id_usuario INT,
  id_usuarioactualiza INT,
  id_usuarioactualizasucursal INT,
  id_usuariosucursal INT,
  actualizacion DATETIME,
  fechaalta DATETIME DEFAULT CURRENT_TIMESTAMP,
  fechapago DATETIME,
  horarecepcion TIME,
  status INT DEFAULT 1,
  total DECIMAL(18,4) DEFAULT 0,
  PRIMARY KEY (id_contrarecibo)
);
CREATE TABLE contrarecibodetalles (
  id_contrarecibodetalles INT NOT NULL AUTO_INCREMENT,
  id_contrarecibo INT,
  id_cuentaporpagar INT,
  id_cuentaporpagarsucursal INT,
  actualizacion DATETIME,
  factura VARCHAR(100),
  fechaalta DATETIME DEFAULT CURRENT_TIMESTAMP,
  status INT DEFAULT 1,
  total DECIMAL(18,4) DEFAULT 0,
  PRIMARY KEY (id_contrarecibodetalles)
);
CREATE TABLE conversion (
  id_conversion INT NOT NULL AUTO_INCREMENT,
  id_articulo INT,
  id_sucursal INT NOT NULL DEFAULT 0,
  id_usuario INT,
  id_usuariosucursal INT,
  fechaalta DATETIME DEFAULT CURRENT_TIMESTAMP,
  merma INT DEFAULT 0,
  porcentajemerma DECIMAL(18,4) DEFAULT 0,
  status INT DEFAULT 1,
  total DECIMAL(18,4) DEFAULT 0,
  PRIMARY KEY (id_conversion, id_sucursal)
);
CREATE TABLE conversiondetalle (
  id_conversiondetalle INT NOT NULL AUTO_INCREMENT,
  id_articulobase INT,
  id_articuloconversion INT,
  id_conversion INT,
  id_conversionsucursal INT,
  id_sucursal INT,
  cantidad DECIMAL(18,4) DEFAULT 0,
  fechaalta DATETIME DEFAULT CURRENT_TIMESTAMP,
  rango DECIMAL(18,4) DEFAULT 0,
  status INT DEFAULT 1,
  total DECIMAL(18,4) DEFAULT 0,
  PRIMARY KEY (id_conversiondetalle)
);
CREATE TABLE conversionporcompuesto (
  id_conversionporcompuesto INT NOT NULL AUTO_INCREMENT,
  id_articulofinal INT,
  id_sucursal INT,
  id_usuario INT,
  id_usuariomaximo INT,
  id_usuariosucursal INT,
  actualizacion DATETIME,
  cantidad DECIMAL(18,4) DEFAULT 0,
  fechaalta DATETIME DEFAULT CURRENT_TIMESTAMP,
  produccion INT DEFAULT 0,
  status INT DEFAULT 1,
  PRIMARY KEY (id_conversionporcompuesto)
);
CREATE TABLE conversionporcompuestodetalle (
  id_conversionporcompuestodetalle INT NOT NULL AUTO_INCREMENT,
  id_articulocompuesto INT,
  id_conversionporcompuesto INT,
  id_sucursal INT,
  actualizacion DATETIME,
  cantidad DECIMAL(18,4) DEFAULT 0,
  esmateriaprima INT DEFAULT 0,
  fechaalta DATETIME DEFAULT CURRENT_TIMESTAMP,
  status INT DEFAULT 1,
  PRIMARY KEY (id_conversionporcompuestodetalle)
);
CREATE TABLE correosync (
  id_correosync INT NOT NULL AUTO_INCREMENT,
  callcenter INT DEFAULT 0,
  correo VARCHAR(255),
  PRIMARY KEY (id_correosync)
);
CREATE TABLE corte (
  id_corte INT NOT NULL AUTO_INCREMENT,
  id_caja INT,
  id_cajasuc INT,
  id_sucursal INT,
  id_supervisor INT,
  id_supervisorsuc INT,
  id_usuariocaja INT,
  id_usuariocajasuc INT,
  id_usuariotel INT,
  id_usuariotelsuc INT,
  gasto INT DEFAULT 0,
  status INT DEFAULT 1,
  PRIMARY KEY (id_corte)
);
CREATE TABLE cortesia (
  id_cortesia INT NOT NULL AUTO_INCREMENT,
  id_articulo INT,
  id_sucursal INT,
  id_sucursalactualiza INT,
  id_sucursalcanje INT,
  id_usuarioautoriza INT,
  id_usuarioautorizasucursal INT,
  id_venta INT,
  actualizacion DATETIME,
  canjeado INT DEFAULT 0,
  cantidad DECIMAL(18,4) DEFAULT 0,
  codigo VARCHAR(100),
  empresa VARCHAR(255),
  fechaalta DATETIME DEFAULT CURRENT_TIMESTAMP,
  fechacanje DATETIME,
  status INT DEFAULT 1,
  PRIMARY KEY (id_cortesia)
);
CREATE TABLE cortesiasucursal (
  id_cortesiasucursal INT NOT NULL AUTO_INCREMENT,
  id_cortesiasuc INT,
  id_cortesia INT,
  id_sucursal INT,
  id_sucursalactualiza INT,
  id_sucursalalta INT,
  actualizacion DATETIME,
  fechaalta DATETIME DEFAULT CURRENT_TIMESTAMP,
  status INT DEFAULT 1,
  PRIMARY KEY (id_cortesiasucursal)
);
CREATE TABLE cp (
  id_cp INT NOT NULL AUTO_INCREMENT,
  id_ciudad INT,
  id_sucursal INT NOT NULL DEFAULT 0,
  id_sucursalactualiza INT,
  id_sucursalalta INT,
  actualizacion DATETIME,
  cp VARCHAR(255),
  fechaalta DATETIME DEFAULT CURRENT_TIMESTAMP,
  status INT DEFAULT 1,
  PRIMARY KEY (id_cp, id_sucursal)
);
CREATE TABLE criterios_aceptacion (
  id_criterioaceptacion INT NOT NULL AUTO_INCREMENT,
  id_sucursal INT,
  color VARCHAR(255),
  detalles TEXT,
  tipo_informe VARCHAR(255),
  fechaalta DATETIME DEFAULT CURRENT_TIMESTAMP,
  status INT DEFAULT 1,
  PRIMARY KEY (id_criterioaceptacion)
);
CREATE TABLE cuentaporpagar (
  id_cuentaporpagar INT NOT NULL AUTO_INCREMENT,
  id_compra INT,
  id_compragasto INT,
  id_compragastosucursal INT,
  id_comprasucursal INT,
  id_proveedor INT,
  id_sucursal INT NOT NULL DEFAULT 0,
  id_tipocompra INT,
  id_tipopagocompra INT,
  id_usuarioactualiza INT,
  id_usuarioactualizasucursal INT,
  id_usuarioautoriza INT,
  id_usuarioautorizasucursal INT,
  id_usuariocancela INT,
  id_usuariocancelasucursal INT,
  id_usuariopaga INT,
  id_usuariopagasucursal INT,
  actualizacion DATETIME,
  contrarecibo INT DEFAULT 0,
  descuento DECIMAL(18,4) DEFAULT 0,
  detalle VARCHAR(500),
  factura VARCHAR(100),
  fechaalta DATETIME DEFAULT CURRENT_TIMESTAMP,
  fechaautoriza DATETIME,
  fechacancela DATETIME,
  fechapago DATETIME,
  importe DECIMAL(18,4) DEFAULT 0,
  iva DECIMAL(18,4) DEFAULT 0,
  pagado INT DEFAULT 0,
  status INT DEFAULT 1,
  total DECIMAL(18,4) DEFAULT 0,
  PRIMARY KEY (id_cuentaporpagar, id_sucursal)
);
CREATE TABLE cuentaporpagarabono (
  id_cuentaporpagarabono INT NOT NULL AUTO_INCREMENT,
  id_cuentaporpagar INT,
  id_cuentaporpagarsucursal INT,
  id_sucursal INT,
  id_usuario INT,
  id_usuariosucursal INT,
  abono DECIMAL(18,4) DEFAULT 0,
  fechaabono DATETIME,
  fechaalta DATETIME DEFAULT CURRENT_TIMESTAMP,
  status INT DEFAULT 1,
  total DECIMAL(18,4) DEFAULT 0,
  PRIMARY KEY (id_cuentaporpagarabono)
);
CREATE TABLE departamentos (
  id_departamentos INT NOT NULL AUTO_INCREMENT,
  correo VARCHAR(255),
  nombre VARCHAR(255),
  servicio INT DEFAULT 0,
  status INT DEFAULT 1,
  PRIMARY KEY (id_departamentos)
);
CREATE TABLE descansocambio (
  id_descansocambio INT NOT NULL AUTO_INCREMENT,
  id_usuario INT,
  id_usuariosucursal INT,
  fechadescanso DATE,
  fechanueva DATE,
  motivo VARCHAR(500),
  id_usuarioautoriza INT,
  id_usuarioalta INT,
  id_usuarioaltasucursal INT,
  id_sucursal INT,
  status INT DEFAULT 1,
  fechaalta DATETIME DEFAULT CURRENT_TIMESTAMP,
  PRIMARY KEY (id_descansocambio)
);
CREATE TABLE descripciondetalle (
  id_descripciondetalle INT NOT NULL AUTO_INCREMENT,
  id_articulo INT,
  cantidad DECIMAL(18,4) DEFAULT 0,
  descripcion VARCHAR(500),
  fechaalta DATETIME DEFAULT CURRENT_TIMESTAMP,
  status INT DEFAULT 1,
  PRIMARY KEY (id_descripciondetalle)
);
CREATE TABLE dias_pronostico (
  id_pronostico INT NOT NULL AUTO_INCREMENT,
  id_sucursal INT,
  diapronostico DATE,
  diasincluye VARCHAR(255),
  fechaalta DATETIME DEFAULT CURRENT_TIMESTAMP,
  pedidoautomatico INT DEFAULT 0,
  status INT DEFAULT 1,
  PRIMARY KEY (id_pronostico)
);
CREATE TABLE diferencia_tiempo (
  id_diferencia_tiempo INT NOT NULL AUTO_INCREMENT,
  id_color INT,
  clave VARCHAR(100),
  columnagrid INT DEFAULT 0,
  minutos DECIMAL(18,4) DEFAULT 0,
  status INT DEFAULT 1,
  PRIMARY KEY (id_diferencia_tiempo)
);
CREATE TABLE direccion_web (
  id_direccion_web INT NOT NULL AUTO_INCREMENT,
  id_cliente_web INT,
  id_sis_colonia INT,
  calle VARCHAR(255),
  colfracc VARCHAR(255),
  cp VARCHAR(255),
  direccion_principal INT DEFAULT 0,
  etiqueta VARCHAR(100),
  numexterior VARCHAR(255),
  numinterior VARCHAR(255),
  PRIMARY KEY (id_direccion_web)
);
CREATE TABLE estado (
  id_estado INT NOT NULL AUTO_INCREMENT,
  estado VARCHAR(255),
  status INT DEFAULT 1,
  PRIMARY KEY (id_estado)
);
CREATE TABLE eventos (
  id_evento INT NOT NULL AUTO_INCREMENT,
  id_cliente INT,
  id_clientesucursal INT,
  id_sucursal INT,
  id_sucursalactualiza INT,
  id_sucursalenviar INT,
  id_usuario INT,
  id_usuarioactualiza INT,
  id_usuariosucursal INT,
  id_usuariosucursalactualiza INT,
  actualizacion DATETIME,
  anticipo DECIMAL(18,4) DEFAULT 0,
  cotizacion DECIMAL(18,4) DEFAULT 0,
  detalles TEXT,
  direccion VARCHAR(500),
  duracion INT DEFAULT 0,
  fechaalta DATETIME DEFAULT CURRENT_TIMESTAMP,
  fechaevento DATETIME,
  finalizado INT DEFAULT 0,
  pagototal DECIMAL(18,4) DEFAULT 0,
  paquete VARCHAR(255),
  status INT DEFAULT 1,
  PRIMARY KEY (id_evento)
);
CREATE TABLE existencialote (
  id_existencialote INT NOT NULL AUTO_INCREMENT,
  id_articulo INT,
  id_lote INT,
  id_sucursal INT,
  actualizacion DATETIME,
  existencia DECIMAL(18,4) DEFAULT 0,
  fechaalta DATETIME DEFAULT CURRENT_TIMESTAMP,
  status INT DEFAULT 1,
  PRIMARY KEY (id_existencialote)
);
CREATE TABLE faltante (
  id_faltante INT NOT NULL AUTO_INCREMENT,
  id_sucursal INT NOT NULL DEFAULT 0,
  id_sucursalactualiza INT,
  id_sucursalfaltante INT,
  id_usuario INT,
  id_usuarioactualiza INT,
  id_usuarioactualizasucursal INT,
  id_usuariocancela INT,
  id_usuariocancelasucursal INT,
  id_usuariocobra INT,
  id_usuariocobrasucursal INT,
  id_usuariosucursal INT,
  actualizacion DATETIME,
  cantidad DECIMAL(18,4) DEFAULT 0,
  cobrado INT DEFAULT 0,
  fechaalta DATETIME DEFAULT CURRENT_TIMESTAMP,
  fechacobro DATETIME,
  fechafaltante DATETIME,
  observacioncobro VARCHAR(500),
  observacionfaltante VARCHAR(500),
  sobrante DECIMAL(18,4) DEFAULT 0,
  status INT DEFAULT 1,
  tarjeta INT DEFAULT 0,
  tipofaltante INT DEFAULT 0,
  id_articulo INT,
  PRIMARY KEY (id_faltante, id_sucursal)
);
CREATE TABLE faltantedetallepago (
  id_faltantedetalle INT NOT NULL AUTO_INCREMENT,
  id_faltante INT,
  id_faltantedetallesucursal INT,
  id_faltantesucursal INT,
  id_tipopagofaltante INT,
  id_usuario INT,
  id_usuarioactualiza INT,
  id_usuarioactualizasucursal INT,
  id_usuariosucursal INT,
  actualizacion DATETIME,
  area INT DEFAULT 0,
  cantidad DECIMAL(18,4) DEFAULT 0,
  fechaalta DATETIME DEFAULT CURRENT_TIMESTAMP,
  fechacobro DATETIME,
  observacion VARCHAR(500),
  status INT DEFAULT 1,
  PRIMARY KEY (id_faltantedetalle)
);
CREATE TABLE familia (
  id_familia INT NOT NULL AUTO_INCREMENT,
  familia VARCHAR(255),
  id_linea INT,
  fechaalta DATETIME DEFAULT CURRENT_TIMESTAMP,
  status INT DEFAULT 1,
  actualizacion DATETIME,
  bebida INT DEFAULT 0,
  consumo INT DEFAULT 0,
  extra INT DEFAULT 0,
  orden INT DEFAULT 0,
  PRIMARY KEY (id_familia)
);
CREATE TABLE filtroarticulos (
  id_filtroarticulo INT NOT NULL AUTO_INCREMENT,
  id_articulo INT,
  id_sucursal INT,
  id_tiporeporte INT,
  actualizacion DATETIME,
  etiqueta VARCHAR(100),
  fechaalta DATETIME DEFAULT CURRENT_TIMESTAMP,
  status INT DEFAULT 1,
  PRIMARY KEY (id_filtroarticulo)
);
CREATE TABLE freidoras (
  id_freidora INT NOT NULL AUTO_INCREMENT,
  id_sucursal INT,
  diasparapedido DECIMAL(18,4) DEFAULT 0,
  fechaproximopedido DATETIME,
  fechaultimopedido DATETIME,
  numero_latas_pedir DECIMAL(18,4) DEFAULT 0,
  status INT DEFAULT 1,
  tamano DECIMAL(18,4) DEFAULT 0,
  PRIMARY KEY (id_freidora)
);
CREATE TABLE gasto (
  id_gasto INT NOT NULL AUTO_INCREMENT,
  id_gastotipo INT,
  actualizacion DATETIME,
  fechaalta DATETIME DEFAULT CURRENT_TIMESTAMP,
  gasto VARCHAR(255),
  recordatorio DECIMAL(18,4) DEFAULT 0,
  status INT DEFAULT 1,
  PRIMARY KEY (id_gasto)
);
CREATE TABLE gastodetalle (
  id_gastodetalle INT NOT NULL AUTO_INCREMENT,
  id_gasto INT,
  id_sucursal INT,
  actualizacion DATETIME,
  detalle VARCHAR(500),
  diapago INT DEFAULT 0,
  fechaalta DATETIME DEFAULT CURRENT_TIMESTAMP,
  inicia DATE,
  periodo DECIMAL(18,4) DEFAULT 0,
  status INT DEFAULT 1,
  PRIMARY KEY (id_gastodetalle)
);
CREATE TABLE gastoempresa (
  id_gastoempresa INT NOT NULL AUTO_INCREMENT,
  id_sucursal INT,
  actualizacion DATETIME,
  clave VARCHAR(100),
  empresa VARCHAR(255),
  fechaalta DATETIME DEFAULT CURRENT_TIMESTAMP,
  status INT DEFAULT 1,
  PRIMARY KEY (id_gastoempresa)
);
CREATE TABLE gastoproveedor (
  id_gastoproveedor INT NOT NULL AUTO_INCREMENT,
  id_gasto INT,
  id_proveedor INT,
  PRIMARY KEY (id_gastoproveedor)
);
CREATE TABLE gastosucursal (
  id_movimientocaja INT NOT NULL AUTO_INCREMENT,
  id_gasto INT,
  id_gastosucursal INT,
  id_movimientocajasucursal INT,
  id_sucursal INT,
  fechaalta DATETIME DEFAULT CURRENT_TIMESTAMP,
  gasto DECIMAL(18,4) DEFAULT 0,
  observacion VARCHAR(500),
  status INT DEFAULT 1,
  PRIMARY KEY (id_movimientocaja)
);
CREATE TABLE gastotipo (
  id_gastotipo INT NOT NULL AUTO_INCREMENT,
  gastotipo VARCHAR(255),
  status INT DEFAULT 1,
  PRIMARY KEY (id_gastotipo)
);
CREATE TABLE grupoarticulo (
  id_grupoarticulo INT NOT NULL AUTO_INCREMENT,
  activo INT DEFAULT 0,
  nombre VARCHAR(255),
  PRIMARY KEY (id_grupoarticulo)
);
CREATE TABLE historialenviorollos (
  id_historialenviorollos INT NOT NULL AUTO_INCREMENT,
  id_sucursalenviar INT,
  id_usuario INT,
  id_usuariosucursal INT,
  cantidad DECIMAL(18,4) DEFAULT 0,
  fechaalta DATETIME DEFAULT CURRENT_TIMESTAMP,
  status INT DEFAULT 1,
  PRIMARY KEY (id_historialenviorollos)
);
CREATE TABLE historialpedidosaceite (
  id_historialpedidosaceite INT NOT NULL AUTO_INCREMENT,
  id_freidora INT,
  id_sucursal INT,
  id_usuario INT,
  id_usuariosucursal INT,
  fechaalta DATETIME DEFAULT CURRENT_TIMESTAMP,
  tipopedido VARCHAR(255),
  PRIMARY KEY (id_historialpedidosaceite)
);
CREATE TABLE hojacortevirtual (
  id_hojacortevirtual INT NOT NULL AUTO_INCREMENT,
  id_sucursal INT,
  id_usuariocajero INT,
  id_usuariocoordinador INT,
  id_usuariomodificacion INT,
  fechaalta DATETIME DEFAULT CURRENT_TIMESTAMP,
  fechamodificacion DATETIME,
  gasto1 DECIMAL(18,4) DEFAULT 0,
  gasto2 DECIMAL(18,4) DEFAULT 0,
  gasto3 DECIMAL(18,4) DEFAULT 0,
  observaciones VARCHAR(500),
  recoleccionfinalmostrador DECIMAL(18,4) DEFAULT 0,
  recoleccionfinaltelemarketing DECIMAL(18,4) DEFAULT 0,
  retiroefectivomostrador DECIMAL(18,4) DEFAULT 0,
  retiroefectivotelemarketing DECIMAL(18,4) DEFAULT 0,
  totalcortetelemarketing DECIMAL(18,4) DEFAULT 0,
  totalgastos DECIMAL(18,4) DEFAULT 0,
  totalrecoleccionmostrador DECIMAL(18,4) DEFAULT 0,
  PRIMARY KEY (id_hojacortevirtual)
);
CREATE TABLE hojacortevirtual_historial (
  id_hojacortevirtual_historial INT NOT NULL AUTO_INCREMENT,
  id_hojacortevirtual INT,
  id_sucursal INT,
  id_usuariotesorero INT,
  fechaalta DATETIME DEFAULT CURRENT_TIMESTAMP,
  gasto1 DECIMAL(18,4) DEFAULT 0,
  gasto2 DECIMAL(18,4) DEFAULT 0,
  gasto3 DECIMAL(18,4) DEFAULT 0,
  observaciones VARCHAR(500),
  recoleccionfinalmostrador DECIMAL(18,4) DEFAULT 0,
  recoleccionfinaltelemarketing DECIMAL(18,4) DEFAULT 0,
  retiroefectivomostrador DECIMAL(18,4) DEFAULT 0,
  retiroefectivotelemarketing DECIMAL(18,4) DEFAULT 0,
  totalcortetelemarketing DECIMAL(18,4) DEFAULT 0,
  totalgastos DECIMAL(18,4) DEFAULT 0,
  totalrecoleccionmostrador DECIMAL(18,4) DEFAULT 0,
  PRIMARY KEY (id_hojacortevirtual_historial)
);
CREATE TABLE imagen (
  id_imagen INT NOT NULL AUTO_INCREMENT,
  img LONGBLOB,
  status INT DEFAULT 1,
  PRIMARY KEY (id_imagen)
);
CREATE TABLE impresora (
  id_impresora INT NOT NULL AUTO_INCREMENT,
  nombretermica VARCHAR(255),
  PRIMARY KEY (id_impresora)
);
CREATE TABLE incidencias_sucursal (
  id_incidencias_sucursal INT NOT NULL AUTO_INCREMENT,
  id_sucursal INT,
  id_usuario INT,
  id_usuariosucursal INT,
  fechaalta DATETIME DEFAULT CURRENT_TIMESTAMP,
  PRIMARY KEY (id_incidencias_sucursal)
);
CREATE TABLE infoadic (
  id_infoadic INT NOT NULL AUTO_INCREMENT,
  descripcion VARCHAR(500),
  PRIMARY KEY (id_infoadic)
);
CREATE TABLE inventario (
  id_inventario INT NOT NULL AUTO_INCREMENT,
  id_articulo INT,
  id_sucursal INT,
  id_sucursalactualiza INT,
  id_tiposalida INT,
  actualizacion DATETIME,
  compra INT DEFAULT 0,
  existencia DECIMAL(18,4) DEFAULT 0,
  fechaalta DATETIME DEFAULT CURRENT_TIMESTAMP,
  inventariable INT DEFAULT 0,
  maximo DECIMAL(18,4) DEFAULT 0,
  maximo_automatico INT DEFAULT 0,
  minimo DECIMAL(18,4) DEFAULT 0,
  minimo_automatico INT DEFAULT 0,
  porcentaje_extra INT DEFAULT 0,
  recordar INT DEFAULT 0,
  reorden DECIMAL(18,4) DEFAULT 0,
  reporte INT DEFAULT 0,
  status INT DEFAULT 1,
  venta INT DEFAULT 0,
  PRIMARY KEY (id_inventario)
);
CREATE TABLE inventariodiferencias (
  id_inventariodiferencias INT NOT NULL AUTO_INCREMENT,
  id_articulo INT,
  id_sucursal INT,
  cantidad DECIMAL(18,4) DEFAULT 0,
  costo DECIMAL(18,4) DEFAULT 0,
  diferencia DECIMAL(18,4) DEFAULT 0,
  fechainventario DATETIME,
  fisico DECIMAL(18,4) DEFAULT 0,
  justificacion VARCHAR(500),
  status INT DEFAULT 1,
  PRIMARY KEY (id_inventariodiferencias)
);
CREATE TABLE inventariofisico (
  id_inventariofisico INT NOT NULL AUTO_INCREMENT,
  id_articulo INT,
  id_sucursal INT,
  id_usuario INT,
  id_usuariosucursal INT,
  actualizacion DATETIME,
  captura DECIMAL(18,4) DEFAULT 0,
  costo DECIMAL(18,4) DEFAULT 0,
  enviado INT DEFAULT 0,
  fechaalta DATETIME DEFAULT CURRENT_TIMESTAMP,
  fisico DECIMAL(18,4) DEFAULT 0,
  status INT DEFAULT 1,
  PRIMARY KEY (id_inventariofisico)
);
CREATE TABLE inventariomovimiento (
  id_inventariomovimiento INT NOT NULL AUTO_INCREMENT,
  id_sucursal INT NOT NULL DEFAULT 0,
  id_sucursalreferencia INT,
  id_tabla INT,
  id_tipomovimientoinventario INT,
  id_usuario INT,
  id_usuariosucursal INT,
  actualizacion DATETIME,
  detalles TEXT,
  fechaalta DATETIME DEFAULT CURRENT_TIMESTAMP,
  status INT DEFAULT 1,
  tabla VARCHAR(100),
  PRIMARY KEY (id_inventariomovimiento, id_sucursal)
);
CREATE TABLE inventariomovimientodetalle (
  id_inventariomovimientodetalle INT NOT NULL AUTO_INCREMENT,
  id_sucursal INT NOT NULL DEFAULT 0,
  id_inventariomovimiento INT,
  id_inventariomovimientosucursal INT,
  id_articulo INT,
  tabla VARCHAR(100),
  id_tabla INT,
  cantidad DECIMAL(18,4) DEFAULT 0,
  id_codigobarra INT,
  id_lote INT,
  actualizacion DATETIME,
  conversion INT DEFAULT 0,
  fechaalta DATETIME DEFAULT CURRENT_TIMESTAMP,
  produccion INT DEFAULT 0,
  status INT DEFAULT 1,
  PRIMARY KEY (id_inventariomovimientodetalle, id_sucursal)
);
CREATE TABLE inventariomovimientodetalleprecio (
  id_inventariomovimientodetalleprecio INT NOT NULL AUTO_INCREMENT,
  id_inventariomovimientodetallesucursal INT,
  id_articulo INT,
  id_compraprecioarticulo INT,
  id_compraprecioarticulosucursal INT,
  id_inventariomovimientodetalle INT,
  id_sucursal INT,
  id_ventainternadetalleprecio INT,
  actualizacion DATETIME,
  cantidad DECIMAL(18,4) DEFAULT 0,
  fechaalta DATETIME DEFAULT CURRENT_TIMESTAMP,
  movimientoentrada INT DEFAULT 0,
  preciounitario DECIMAL(18,4) DEFAULT 0,
  status INT DEFAULT 1,
  PRIMARY KEY (id_inventariomovimientodetalleprecio)
);
CREATE TABLE inventarionegativo (
  id_inventarionegativo INT NOT NULL AUTO_INCREMENT,
  id_inventariomovimiento INT,
  id_sucursal INT,
  id_usuario INT,
  actualizacion DATETIME,
  articulo VARCHAR(255),
  existente INT DEFAULT 0,
  fechaalta DATETIME DEFAULT CURRENT_TIMESTAMP,
  observaciones VARCHAR(500),
  utilizado INT DEFAULT 0,
  PRIMARY KEY (id_inventarionegativo)
);
CREATE TABLE iva (
  id_iva INT NOT NULL AUTO_INCREMENT,
  iva DECIMAL(18,4) DEFAULT 0,
  status INT DEFAULT 1,
  PRIMARY KEY (id_iva)
);
CREATE TABLE linea (
  id_linea INT NOT NULL AUTO_INCREMENT,
  linea VARCHAR(255),
  id_area INT,
  fechaalta DATETIME DEFAULT CURRENT_TIMESTAMP,
  actualizacion DATETIME,
  status INT DEFAULT 1,
  PRIMARY KEY (id_linea)
);
CREATE TABLE listadeprecios (
  id_listadeprecios INT NOT NULL AUTO_INCREMENT,
  id_articulo INT,
  precioventa DECIMAL(18,4) DEFAULT 0,
  PRIMARY KEY (id_listadeprecios)
);
CREATE TABLE log (
  id_log INT NOT NULL AUTO_INCREMENT,
  id_sucursal INT,
  id_usuario INT,
  excepcion TEXT,
  fecha DATETIME,
  forma VARCHAR(255),
  procedimiento TEXT,
  PRIMARY KEY (id_log)
);
CREATE TABLE lote (
  id_lote INT NOT NULL AUTO_INCREMENT,
  id_familia INT,
  actualizacion DATETIME,
  fechaalta DATETIME DEFAULT CURRENT_TIMESTAMP,
  fechacaduca DATETIME,
  num_lote VARCHAR(255),
  status INT DEFAULT 1,
  PRIMARY KEY (id_lote)
);
CREATE TABLE lotes (
  id_lotes INT NOT NULL AUTO_INCREMENT,
  id_lote INT,
  actualizacion DATETIME,
  fechaalta DATETIME DEFAULT CURRENT_TIMESTAMP,
  fechacaduca DATETIME,
  num_lote VARCHAR(255),
  status INT DEFAULT 1,
  PRIMARY KEY (id_lotes)
);
CREATE TABLE marca (
  id_marca INT NOT NULL AUTO_INCREMENT,
  nombre VARCHAR(255),
  PRIMARY KEY (id_marca)
);
CREATE TABLE medicion (
  id_medicion INT NOT NULL AUTO_INCREMENT,
  id_sucursal INT,
  fechaalta DATETIME DEFAULT CURRENT_TIMESTAMP,
  medicion_agua VARCHAR(255),
  medicion_gas VARCHAR(255),
  medicion_luz VARCHAR(255),
  status INT DEFAULT 1,
  PRIMARY KEY (id_medicion)
);
CREATE TABLE mensajerias (
  id_mensajeria INT NOT NULL AUTO_INCREMENT,
  mensajeria VARCHAR(255),
  status INT DEFAULT 1,
  PRIMARY KEY (id_mensajeria)
);
CREATE TABLE mensajeticket (
  id_mensajeticket INT NOT NULL AUTO_INCREMENT,
  id_sucursal INT,
  actualizacion DATETIME,
  fechaalta DATETIME DEFAULT CURRENT_TIMESTAMP,
  mensaje VARCHAR(500),
  status INT DEFAULT 1,
  PRIMARY KEY (id_mensajeticket)
);
CREATE TABLE mensajeticketsucursal (
  id_mensajeticketsucursal INT NOT NULL AUTO_INCREMENT,
  id_mensajeticket INT,
  id_sucursal INT,
  actualizacion DATETIME,
  fechaalta DATETIME DEFAULT CURRENT_TIMESTAMP,
  status INT DEFAULT 1,
  PRIMARY KEY (id_mensajeticketsucursal)
);
CREATE TABLE minimoarticulo (
  id_minimoarticulo INT NOT NULL AUTO_INCREMENT,
  id_articulo INT,
  rangomaximo DECIMAL(18,4),
  rangominimo DECIMAL(18,4),
  seleccion INT DEFAULT 0,
  PRIMARY KEY (id_minimoarticulo)
);
-- FormMinimosInventarios only updates minimoarticulo rows and no window writes them: each article that enters
-- the plant's inventory (branch 16, the articles that window lists) gets its row.
CREATE TRIGGER minimoarticulo_planta AFTER INSERT ON inventario FOR EACH ROW
  INSERT INTO minimoarticulo (id_articulo) SELECT NEW.id_articulo FROM DUAL
  WHERE NEW.id_sucursal = 16 AND NOT EXISTS (SELECT 1 FROM minimoarticulo WHERE id_articulo = NEW.id_articulo);
CREATE TABLE nivelesproduccion (
  id_nivelesproduccion INT NOT NULL AUTO_INCREMENT,
  id_articulo INT,
  id_sucursal INT,
  cantidad DECIMAL(18,4) DEFAULT 0,
  PRIMARY KEY (id_nivelesproduccion)
);
CREATE TABLE nominaporsucursal (
  id_nominaporsucursal INT NOT NULL AUTO_INCREMENT,
  id_sucursal INT,
  id_usuario INT,
  id_usuariomodificacion INT,
  anio INT DEFAULT 0,
  bono DECIMAL(18,4) DEFAULT 0,
  faltante DECIMAL(18,4) DEFAULT 0,
  fechaalta DATETIME DEFAULT CURRENT_TIMESTAMP,
  fechafinal DATETIME,
  fechainicial DATETIME,
  fechamodificacion DATETIME,
  importe DECIMAL(18,4) DEFAULT 0,
  inventario DECIMAL(18,4) DEFAULT 0,
  semana INT DEFAULT 0,
  status INT DEFAULT 1,
  PRIMARY KEY (id_nominaporsucursal)
);
CREATE TABLE notacredito (
  id_notacredito INT NOT NULL AUTO_INCREMENT,
  id_compra INT,
  id_comprasucursal INT,
  id_sucursal INT NOT NULL DEFAULT 0,
  id_usuario INT,
  id_usuariosucursal INT,
  fechaalta DATETIME DEFAULT CURRENT_TIMESTAMP,
  fechaentrega DATETIME,
  importe DECIMAL(18,4) DEFAULT 0,
  justificacion VARCHAR(500),
  status INT DEFAULT 1,
  PRIMARY KEY (id_notacredito, id_sucursal)
);
CREATE TABLE notacreditodetalle (
  id_notacreditodetalle INT NOT NULL AUTO_INCREMENT,
  id_articulo INT,
  id_compradetalle INT,
  id_compradetallesucursal INT,
  id_notacredito INT,
  id_notacreditosucursal INT,
  id_sucursal INT,
  cantidad DECIMAL(18,4) DEFAULT 0,
  fechaalta DATETIME DEFAULT CURRENT_TIMESTAMP,
  importe DECIMAL(18,4) DEFAULT 0,
  status INT DEFAULT 1,
  PRIMARY KEY (id_notacreditodetalle)
);
CREATE TABLE ordenservicio (
  id_ordenservicio INT NOT NULL AUTO_INCREMENT,
  id_departamentos INT,
  id_sucursal INT,
  id_sucursalactualiza INT,
  id_sucursalrealiza INT,
  id_usuarioejecuta INT,
  id_usuariosolicita INT,
  id_usuariosucursalejecuta INT,
  id_usuariosucursalsolicita INT,
  actualizacion DATETIME,
  descripcionejecutado VARCHAR(500),
  descripcionsolicitado VARCHAR(500),
  fechaalta DATETIME DEFAULT CURRENT_TIMESTAMP,
  fecharealizacion DATETIME,
  status INT DEFAULT 1,
  tiempoejecucion VARCHAR(255),
  PRIMARY KEY (id_ordenservicio)
);
CREATE TABLE pedidoautomatico_manual (
  id_pedidoautomatico_manual INT NOT NULL AUTO_INCREMENT,
  id_articulo INT,
  id_sucursal INT,
  id_sucursalpedido INT,
  cantidad DECIMAL(18,4) DEFAULT 0,
  diapedido INT DEFAULT 0,
  status INT DEFAULT 1,
  PRIMARY KEY (id_pedidoautomatico_manual)
);
CREATE TABLE pedidoespecial (
  id_pedidoespecial INT NOT NULL AUTO_INCREMENT,
  id_cliente INT,
  id_clientesucursal INT,
  id_sucursal INT NOT NULL DEFAULT 0,
  id_sucursalactualiza INT,
  id_sucursalenviar INT,
  id_usuario INT,
  id_usuarioactualiza INT,
  id_usuariosucursal INT,
  actualizacion DATETIME,
  callcenter INT DEFAULT 0,
  entregado INT DEFAULT 0,
  fechaalta DATETIME DEFAULT CURRENT_TIMESTAMP,
  fechaentrega DATETIME,
  observaciones VARCHAR(500),
  pagado INT DEFAULT 0,
  pagototal DECIMAL(18,4) DEFAULT 0,
  status INT DEFAULT 1,
  surtido INT DEFAULT 0,
  PRIMARY KEY (id_pedidoespecial, id_sucursal)
);
CREATE TABLE pedidoespecialdetalle (
  id_pedidoespecialdetalle INT NOT NULL AUTO_INCREMENT,
  id_articulo INT,
  id_pedidoespecial INT,
  id_pedidoespecialsucursal INT,
  id_sucursal INT,
  id_sucursalactualiza INT,
  id_usuarioactualiza INT,
  id_usuariosucursalactualiza INT,
  actualizacion DATETIME,
  cantidad DECIMAL(18,4) DEFAULT 0,
  costo DECIMAL(18,4) DEFAULT 0,
  fechaalta DATETIME DEFAULT CURRENT_TIMESTAMP,
  status INT DEFAULT 1,
  PRIMARY KEY (id_pedidoespecialdetalle)
);
CREATE TABLE pedidoproveedor (
  id_pedidoproveedor INT NOT NULL AUTO_INCREMENT,
  id_usuario INT,
  actualizacion DATETIME,
  fechaalta DATETIME DEFAULT CURRENT_TIMESTAMP,
  status INT DEFAULT 1,
  PRIMARY KEY (id_pedidoproveedor)
);
CREATE TABLE pedidoproveedordetalle (
  id_pedidoproveedordetalle INT NOT NULL AUTO_INCREMENT,
  id_articulo INT,
  id_pedidoproveedor INT,
  id_proveedor INT,
  actualizacion DATETIME,
  cantidad DECIMAL(18,4) DEFAULT 0,
  fechaalta DATETIME DEFAULT CURRENT_TIMESTAMP,
  presentacion VARCHAR(255),
  status INT DEFAULT 1,
  surtido INT DEFAULT 0,
  tipoarticuloproveedor VARCHAR(255),
  PRIMARY KEY (id_pedidoproveedordetalle)
);
CREATE TABLE pedidosucursal (
  id_pedidosucursal INT NOT NULL AUTO_INCREMENT,
  id_sucursal INT NOT NULL DEFAULT 0,
  id_sucursalactualiza INT,
  id_sucursalpedido INT,
  id_usuario INT,
  id_usuarioautoriza INT,
  id_usuariosucursal INT,
  actualizacion DATETIME,
  enviado INT DEFAULT 0,
  especial INT DEFAULT 0,
  extra INT DEFAULT 0,
  fechaalta DATETIME DEFAULT CURRENT_TIMESTAMP,
  fechaautorizacion DATETIME,
  fechasurtido DATETIME,
  idunico INT DEFAULT 0,
  status INT DEFAULT 1,
  supervisor INT DEFAULT 0,
  surtido INT DEFAULT 0,
  PRIMARY KEY (id_pedidosucursal, id_sucursal)
);
CREATE TABLE pedidosucursaldetalle (
  id_pedidosucursaldetalle INT NOT NULL AUTO_INCREMENT,
  id_articulo INT,
  id_pedidosucursal INT,
  id_pedidosucursalsucursal INT,
  id_sucursal INT,
  id_sucursalactualiza INT,
  id_usuarioautoriza INT,
  actualizacion DATETIME,
  cantidad DECIMAL(18,4) DEFAULT 0,
  cantidadsugerida DECIMAL(18,4) DEFAULT 0,
  enviado INT DEFAULT 0,
  fechaalta DATETIME DEFAULT CURRENT_TIMESTAMP,
  fechaautorizacion DATETIME,
  idunico INT DEFAULT 0,
  rango DECIMAL(18,4) DEFAULT 0,
  status INT DEFAULT 1,
  supervisor INT DEFAULT 0,
  surtido INT DEFAULT 0,
  total DECIMAL(18,4) DEFAULT 0,
  unidad VARCHAR(255),
  PRIMARY KEY (id_pedidosucursaldetalle)
);
CREATE TABLE perfil (
  id_perfil INT NOT NULL AUTO_INCREMENT,
  id_tipousuario INT,
  actualizacion DATETIME,
  detalles TEXT,
  fechaalta DATETIME DEFAULT CURRENT_TIMESTAMP,
  perfil VARCHAR(255),
  status INT DEFAULT 1,
  PRIMARY KEY (id_perfil)
);
CREATE TABLE perfildetalle (
  id_perfildetalle INT NOT NULL AUTO_INCREMENT,
  id_perfil INT,
  id_ventana INT,
  id_ventanadetalle INT,
  actualizacion DATETIME,
  eliminar VARCHAR(255),
  excel VARCHAR(255),
  fechaalta DATETIME DEFAULT CURRENT_TIMESTAMP,
  guardar VARCHAR(255),
  insertar VARCHAR(255),
  status INT DEFAULT 1,
  PRIMARY KEY (id_perfildetalle)
);
CREATE TABLE plataforma (
  id_plataforma INT NOT NULL AUTO_INCREMENT,
  nombre VARCHAR(255),
  status INT DEFAULT 1,
  PRIMARY KEY (id_plataforma)
);
CREATE TABLE plataforma_articulo_precio (
  id_plataforma_articulo_precio INT NOT NULL AUTO_INCREMENT,
  id_articulo INT,
  id_plataforma INT,
  porcentaje DECIMAL(18,4) DEFAULT 0,
  precio DECIMAL(18,4) DEFAULT 0,
  status INT DEFAULT 1,
  PRIMARY KEY (id_plataforma_articulo_precio)
);
CREATE TABLE presupuestos (
  id_presupuesto INT NOT NULL AUTO_INCREMENT,
  id_sucursal INT,
  id_usuarioalta INT,
  id_usuariomodificacion INT,
  abril DECIMAL(18,4) DEFAULT 0,
  agosto DECIMAL(18,4) DEFAULT 0,
  año INT DEFAULT 0,
  diciembre DECIMAL(18,4) DEFAULT 0,
  enero DECIMAL(18,4) DEFAULT 0,
  febrero DECIMAL(18,4) DEFAULT 0,
  fechaalta DATETIME DEFAULT CURRENT_TIMESTAMP,
  fechamodificacion DATETIME,
  julio DECIMAL(18,4) DEFAULT 0,
  junio DECIMAL(18,4) DEFAULT 0,
  marzo DECIMAL(18,4) DEFAULT 0,
  mayo DECIMAL(18,4) DEFAULT 0,
  noviembre DECIMAL(18,4) DEFAULT 0,
  octubre DECIMAL(18,4) DEFAULT 0,
  septiembre DECIMAL(18,4) DEFAULT 0,
  status INT DEFAULT 1,
  PRIMARY KEY (id_presupuesto)
);
CREATE TABLE produccion (
  id_produccion INT NOT NULL AUTO_INCREMENT,
  id_articulo INT,
  id_sucursal INT,
  id_usuario INT,
  id_usuariosucursal INT,
  extra INT DEFAULT 0,
  fechaalta DATETIME DEFAULT CURRENT_TIMESTAMP,
  rango DECIMAL(18,4) DEFAULT 0,
  status INT DEFAULT 1,
  total DECIMAL(18,4) DEFAULT 0,
  PRIMARY KEY (id_produccion)
);
CREATE TABLE programacionevento (
  id_programacionevento INT NOT NULL AUTO_INCREMENT,
  id_cliente INT,
  id_clientesucursal INT,
  id_sucursalactualiza INT,
  id_usuario INT,
  id_usuarioactualiza INT,
  id_usuariosucursal INT,
  actualizacion DATETIME,
  anticipo DECIMAL(18,4) DEFAULT 0,
  diaevento DATETIME,
  direccion VARCHAR(500),
  fechaalta DATETIME DEFAULT CURRENT_TIMESTAMP,
  informacion TEXT,
  paquete VARCHAR(255),
  status INT DEFAULT 1,
  PRIMARY KEY (id_programacionevento)
);
CREATE TABLE promocion (
  id_promocion INT NOT NULL AUTO_INCREMENT,
  id_usuario INT,
  actualizacion DATETIME,
  aplicahora INT DEFAULT 0,
  cantidadespecial DECIMAL(18,4) DEFAULT 0,
  cantidadxticket DECIMAL(18,4) DEFAULT 0,
  compraminima DECIMAL(18,4) DEFAULT 0,
  descuento DECIMAL(18,4) DEFAULT 0,
  especial INT DEFAULT 0,
  fechaalta DATETIME DEFAULT CURRENT_TIMESTAMP,
  fechafin DATETIME,
  fechainicio DATETIME,
  horafin TIME,
  horainicio TIME,
  imagen LONGBLOB,
  ligadoarticulo INT DEFAULT 0,
  mostdom INT DEFAULT 0,
  nombre VARCHAR(255),
  precio DECIMAL(18,4) DEFAULT 0,
  solomost INT DEFAULT 0,
  solotarjeta INT DEFAULT 0,
  status INT DEFAULT 1,
  PRIMARY KEY (id_promocion)
);
CREATE TABLE promocionaplica (
  id_promocionaplica INT NOT NULL AUTO_INCREMENT,
  id_articulo INT,
  id_promocion INT,
  actualizacion DATETIME,
  fechaalta DATETIME DEFAULT CURRENT_TIMESTAMP,
  status INT DEFAULT 1,
  PRIMARY KEY (id_promocionaplica)
);
CREATE TABLE promociondetalle (
  id_promociondetalle INT NOT NULL AUTO_INCREMENT,
  id_articulo INT,
  id_promocion INT,
  actualizacion DATETIME,
  cantidad DECIMAL(18,4) DEFAULT 0,
  fechaalta DATETIME DEFAULT CURRENT_TIMESTAMP,
  status INT DEFAULT 1,
  PRIMARY KEY (id_promociondetalle)
);
CREATE TABLE promociondias (
  id_promociondias INT NOT NULL AUTO_INCREMENT,
  id_dia INT,
  id_promocion INT,
  fechaalta DATETIME DEFAULT CURRENT_TIMESTAMP,
  status INT DEFAULT 1,
  PRIMARY KEY (id_promociondias)
);
CREATE TABLE promocionsucursal (
  id_promocionsucursal INT NOT NULL AUTO_INCREMENT,
  id_promocion INT,
  id_sucursal INT,
  actualizacion DATETIME,
  fechaalta DATETIME DEFAULT CURRENT_TIMESTAMP,
  status INT DEFAULT 1,
  PRIMARY KEY (id_promocionsucursal)
);
CREATE TABLE proveedor (
  id_proveedor INT NOT NULL AUTO_INCREMENT,
  id_ciudad INT,
  id_tesoreriabanco INT,
  actualizacion DATETIME,
  calle VARCHAR(255),
  colonia VARCHAR(255),
  cp VARCHAR(255),
  email VARCHAR(255),
  factura VARCHAR(100),
  fechaalta DATETIME DEFAULT CURRENT_TIMESTAMP,
  fechafolio DATETIME,
  folio VARCHAR(100) DEFAULT '1',
  homoclave VARCHAR(255),
  insumo INT DEFAULT 0,
  nombre VARCHAR(255),
  numeroext VARCHAR(255),
  numeroint VARCHAR(255),
  proveedorsucursal INT DEFAULT 0,
  razonsocial VARCHAR(255),
  rfc VARCHAR(255),
  status INT DEFAULT 1,
  telefono VARCHAR(255),
  PRIMARY KEY (id_proveedor)
);
CREATE TABLE proveedortelefono (
  id_proveedortelefono INT NOT NULL AUTO_INCREMENT,
  id_proveedor INT,
  actualizacion DATETIME,
  detalle VARCHAR(500),
  extension VARCHAR(255),
  fax VARCHAR(255),
  status INT DEFAULT 1,
  telefono VARCHAR(255),
  PRIMARY KEY (id_proveedortelefono)
);
CREATE TABLE proveedortipoarticulo (
  id_proveedortipoarticulo INT NOT NULL AUTO_INCREMENT,
  id_proveedor INT,
  id_tipoarticuloproveedor INT,
  actualizacion DATETIME,
  fechaalta DATETIME DEFAULT CURRENT_TIMESTAMP,
  status INT DEFAULT 1,
  PRIMARY KEY (id_proveedortipoarticulo)
);
-- Cash count (puntero) of a branch on a day: the float it should hold and the pieces counted per denomination (FormReportePuntero).
CREATE TABLE puntero (
  id_puntero INT NOT NULL AUTO_INCREMENT,
  id_sucursal INT,
  fecha DATE,
  importe DECIMAL(18,4) DEFAULT 0,
  status INT DEFAULT 1,
  PRIMARY KEY (id_puntero)
);
CREATE TABLE punterodetalle (
  id_punterodetalle INT NOT NULL AUTO_INCREMENT,
  id_puntero INT,
  denominacion DECIMAL(18,2) DEFAULT 0,
  cantidad INT DEFAULT 0,
  status INT DEFAULT 1,
  PRIMARY KEY (id_punterodetalle)
);
CREATE TABLE proyeccionsucursal (
  id_proyeccionsucursal INT NOT NULL AUTO_INCREMENT,
  id_articulo INT,
  id_sucursal INT,
  id_sucursalalta INT,
  fechaalta DATETIME DEFAULT CURRENT_TIMESTAMP,
  fechaproyeccion DATETIME,
  p20 DECIMAL(18,4) DEFAULT 0,
  p30 DECIMAL(18,4) DEFAULT 0,
  p50 DECIMAL(18,4) DEFAULT 0,
  proyeccion DECIMAL(18,4) DEFAULT 0,
  status INT DEFAULT 1,
  PRIMARY KEY (id_proyeccionsucursal)
);
CREATE TABLE rangoetiqueta (
  id_rangoetiqueta INT NOT NULL AUTO_INCREMENT,
  id_articulo INT,
  id_tipoetiqueta INT,
  actualizacion DATETIME,
  cantidad DECIMAL(18,4) DEFAULT 0,
  fechaalta DATETIME DEFAULT CURRENT_TIMESTAMP,
  rango DECIMAL(18,4) DEFAULT 0,
  status INT DEFAULT 1,
  tipoetiqueta VARCHAR(100),
  PRIMARY KEY (id_rangoetiqueta)
);
CREATE TABLE receta (
  id_receta INT NOT NULL AUTO_INCREMENT,
  id_articulo INT,
  id_recetaarticulo INT,
  nombre VARCHAR(255),
  PRIMARY KEY (id_receta)
);
CREATE TABLE relacionventacolonia (
  id_relacionventacolonia INT NOT NULL AUTO_INCREMENT,
  id_colonia INT,
  id_coloniasucursal INT,
  id_sucursal INT,
  id_venta INT,
  id_ventasucursal INT,
  fechaalta DATETIME DEFAULT CURRENT_TIMESTAMP,
  status INT DEFAULT 1,
  PRIMARY KEY (id_relacionventacolonia)
);
CREATE TABLE relacionventas (
  id_relacionventas INT NOT NULL AUTO_INCREMENT,
  id_sucursal INT,
  id_tipomedio INT,
  id_usuario INT,
  id_usuariosucursal INT,
  id_venta INT,
  id_ventasucursal INT,
  actualizacion DATETIME,
  fechaalta DATETIME DEFAULT CURRENT_TIMESTAMP,
  status INT DEFAULT 1,
  PRIMARY KEY (id_relacionventas)
);
CREATE TABLE relacionventasucursal (
  id_relacionventasucursal INT NOT NULL AUTO_INCREMENT,
  id_sucursal INT,
  id_sucursalventa INT,
  status INT DEFAULT 1,
  PRIMARY KEY (id_relacionventasucursal)
);
CREATE TABLE reunion (
  id_reunion INT NOT NULL AUTO_INCREMENT,
  fecha DATETIME,
  asunto VARCHAR(255),
  participantes VARCHAR(500),
  id_usuario INT,
  id_usuariosucursal INT,
  id_sucursal INT,
  status INT DEFAULT 1,
  fechaalta DATETIME DEFAULT CURRENT_TIMESTAMP,
  PRIMARY KEY (id_reunion)
);
CREATE TABLE ruta (
  id_ruta INT NOT NULL AUTO_INCREMENT,
  id_rutasucursal INT,
  id_sucursalactualiza INT,
  id_usuario INT,
  id_usuarioacepta INT,
  id_usuarioaceptasucursal INT,
  id_usuariosucursal INT,
  actualizacion DATETIME,
  fechaalta DATETIME DEFAULT CURRENT_TIMESTAMP,
  fechallegada DATETIME,
  status INT DEFAULT 1,
  PRIMARY KEY (id_ruta)
);
CREATE TABLE rutaconcentrado (
  id_rutaconcentrado INT NOT NULL AUTO_INCREMENT,
  ruta VARCHAR(500),
  status INT DEFAULT 1,
  PRIMARY KEY (id_rutaconcentrado)
);
CREATE TABLE rutaconcentradodetalle (
  id_rutaconcentradodetalle INT NOT NULL AUTO_INCREMENT,
  id_rutaconcentrado INT,
  id_sucursal INT,
  status INT DEFAULT 1,
  PRIMARY KEY (id_rutaconcentradodetalle)
);
CREATE TABLE rutadetalle (
  id_rutadetalle INT NOT NULL AUTO_INCREMENT,
  id_ruta INT,
  id_rutadetallesucursal INT,
  id_rutasucursal INT,
  id_sucursal INT NOT NULL DEFAULT 0,
  codigo VARCHAR(100),
  fechaalta DATETIME DEFAULT CURRENT_TIMESTAMP,
  fechallegada DATETIME,
  fechasalida DATETIME,
  status INT DEFAULT 1,
  PRIMARY KEY (id_rutadetalle, id_sucursal)
);
CREATE TABLE rutadetalleventa (
  id_rutadetalleventa INT NOT NULL AUTO_INCREMENT,
  id_rutadetalle INT,
  id_rutadetallesucursal INT,
  id_rutadetalleventasucursal INT,
  id_sucursal INT NOT NULL DEFAULT 0,
  id_ventainterna INT,
  id_ventainternasucursal INT,
  fechaalta DATETIME DEFAULT CURRENT_TIMESTAMP,
  status INT DEFAULT 1,
  PRIMARY KEY (id_rutadetalleventa, id_sucursal)
);
CREATE TABLE service_api (
  id_key INT NOT NULL AUTO_INCREMENT,
  fechaalta DATETIME DEFAULT CURRENT_TIMESTAMP,
  fechacaduca DATETIME,
  key_string VARCHAR(255),
  PRIMARY KEY (id_key)
);
CREATE TABLE sucesos (
  id_suceso INT NOT NULL AUTO_INCREMENT,
  id_criterioaceptacion INT,
  id_motivo INT,
  id_sucursal INT,
  id_usuario INT,
  id_usuariosucursal INT,
  detalles TEXT,
  enviado INT DEFAULT 0,
  fechaalta DATETIME DEFAULT CURRENT_TIMESTAMP,
  forma VARCHAR(255),
  procedimiento TEXT,
  sistema VARCHAR(255),
  status INT DEFAULT 1,
  PRIMARY KEY (id_suceso)
);
CREATE TABLE sucesos_motivos (
  id_motivo INT NOT NULL AUTO_INCREMENT,
  id_sucursal INT,
  id_tiposuceso INT,
  motivo VARCHAR(500),
  fechaalta DATETIME DEFAULT CURRENT_TIMESTAMP,
  status INT DEFAULT 1,
  PRIMARY KEY (id_motivo)
);
CREATE TABLE sucursal (
  id_sucursal INT NOT NULL AUTO_INCREMENT,
  id_colonia INT,
  id_coloniasucursal INT,
  id_zona INT,
  actualizacion DATETIME,
  administrativo INT DEFAULT 0,
  calle VARCHAR(255),
  clave VARCHAR(100),
  escocina INT DEFAULT 0,
  fechaalta DATETIME DEFAULT CURRENT_TIMESTAMP,
  fechaapertura DATETIME,
  horasalida TIME,
  invperpetuo INT DEFAULT 0,
  ip VARCHAR(255),
  nombre VARCHAR(255),
  numero VARCHAR(100),
  numeroint VARCHAR(255),
  orden INT DEFAULT 0,
  plataformareparto VARCHAR(255),
  restriccion INT DEFAULT 0,
  servidor INT DEFAULT 0,
  status INT DEFAULT 1,
  telefono VARCHAR(255),
  usaescaner INT DEFAULT 0,
  venta INT DEFAULT 0,
  PRIMARY KEY (id_sucursal)
);
CREATE TABLE sucursalfactura (
  id_sucursalfactura INT NOT NULL AUTO_INCREMENT,
  id_ciudad INT,
  actualizacion DATETIME,
  calle VARCHAR(255),
  colonia VARCHAR(255),
  cp VARCHAR(255),
  fechaalta DATETIME DEFAULT CURRENT_TIMESTAMP,
  numeroext VARCHAR(255),
  numeroint VARCHAR(255),
  razonsocial VARCHAR(255),
  rfc VARCHAR(255),
  status INT DEFAULT 1,
  PRIMARY KEY (id_sucursalfactura)
);
CREATE TABLE sucursalfacturadetalle (
  id_sucursalfacturadetalle INT NOT NULL AUTO_INCREMENT,
  id_sucursal INT,
  id_sucursalfactura INT,
  fechaalta DATETIME DEFAULT CURRENT_TIMESTAMP,
  status INT DEFAULT 1,
  PRIMARY KEY (id_sucursalfacturadetalle)
);
CREATE TABLE sucursalhorariooperacion (
  id_sucursalhorariooperacion INT NOT NULL AUTO_INCREMENT,
  id_sucursal INT,
  horafinturno TIME,
  status INT DEFAULT 1,
  PRIMARY KEY (id_sucursalhorariooperacion)
);
CREATE TABLE sucursalreportedaily (
  id_sucursalreportedaily INT NOT NULL AUTO_INCREMENT,
  id_articulo INT,
  id_infoadic INT,
  id_marca INT,
  id_sucursal INT,
  cantidad DECIMAL(18,4) DEFAULT 0,
  fechaalta DATETIME DEFAULT CURRENT_TIMESTAMP,
  idfaltante INT,
  status INT DEFAULT 1,
  PRIMARY KEY (id_sucursalreportedaily)
);
CREATE TABLE sucursalreporteinventario (
  id_sucursalreporteinventario INT NOT NULL AUTO_INCREMENT,
  id_articulo INT,
  id_sucursal INT,
  cantidad DECIMAL(18,4) DEFAULT 0,
  fechaalta DATETIME DEFAULT CURRENT_TIMESTAMP,
  inventariofisico VARCHAR(255),
  PRIMARY KEY (id_sucursalreporteinventario)
);
CREATE TABLE surtido_pedidoautomatico (
  id_surtido_pedidoautomatico INT NOT NULL AUTO_INCREMENT,
  id_sucursal INT,
  domingo INT DEFAULT 0,
  jueves INT DEFAULT 0,
  lunes INT DEFAULT 0,
  martes INT DEFAULT 0,
  miercoles INT DEFAULT 0,
  sabado INT DEFAULT 0,
  viernes INT DEFAULT 0,
  PRIMARY KEY (id_surtido_pedidoautomatico)
);
CREATE TABLE sync (
  id_sync INT NOT NULL AUTO_INCREMENT,
  id_sucursal INT,
  fechaactualiza DATETIME,
  PRIMARY KEY (id_sync)
);
CREATE TABLE tarjetapuntos (
  id_tarjetapuntos INT NOT NULL AUTO_INCREMENT,
  id_cliente INT,
  id_clientesucursal INT,
  id_sucursal INT NOT NULL DEFAULT 0,
  id_sucursalactualiza INT,
  actualizacion DATETIME,
  clave INT DEFAULT 0,
  fechaalta DATETIME DEFAULT CURRENT_TIMESTAMP,
  fechamovimiento DATETIME,
  movimientos DECIMAL(18,4) DEFAULT 0,
  numero VARCHAR(100),
  saldo DECIMAL(18,4) DEFAULT 0,
  status INT DEFAULT 1,
  PRIMARY KEY (id_tarjetapuntos, id_sucursal)
);
CREATE TABLE tarjetapuntosmovimiento (
  id_tarjetapuntosmovimiento INT NOT NULL AUTO_INCREMENT,
  id_articulo INT,
  id_sucursal INT,
  id_sucursalactualiza INT,
  id_tarjetapuntos INT,
  id_tarjetapuntossucursal INT,
  id_venta INT,
  id_ventasucursal INT,
  actualizacion DATETIME,
  cantidad DECIMAL(18,4) DEFAULT 0,
  costo DECIMAL(18,4) DEFAULT 0,
  fechaalta DATETIME DEFAULT CURRENT_TIMESTAMP,
  puntoscanjeados DECIMAL(18,4) DEFAULT 0,
  puntosgenerados DECIMAL(18,4) DEFAULT 0,
  status INT DEFAULT 1,
  PRIMARY KEY (id_tarjetapuntosmovimiento)
);
CREATE TABLE telefono (
  id_telefono INT NOT NULL AUTO_INCREMENT,
  id_sucursal INT NOT NULL DEFAULT 0,
  id_telefonoremoto INT,
  fechaalta DATETIME DEFAULT CURRENT_TIMESTAMP,
  status INT DEFAULT 1,
  telefono VARCHAR(255),
  PRIMARY KEY (id_telefono, id_sucursal)
);
CREATE TABLE telefono_app (
  id_telefono_app INT NOT NULL AUTO_INCREMENT,
  id_sucursal INT,
  id_telefonoremoto INT,
  telefono VARCHAR(255),
  PRIMARY KEY (id_telefono_app)
);
CREATE TABLE telefono_web (
  id_telefono_web INT NOT NULL AUTO_INCREMENT,
  id_cliente_web INT,
  telefono VARCHAR(255),
  telefono_principal INT DEFAULT 0,
  PRIMARY KEY (id_telefono_web)
);
CREATE TABLE temporalventa (
  id_temporalventa INT NOT NULL AUTO_INCREMENT,
  id_area INT,
  id_articulo INT,
  id_sucursal INT,
  id_sucursalactualiza INT,
  id_usuario INT,
  id_usuarioactualiza INT,
  id_usuarioactualizasucursal INT,
  id_usuariosucursal INT,
  cantidad DECIMAL(18,4) DEFAULT 0,
  fechaactualiza DATETIME,
  fechaalta DATETIME DEFAULT CURRENT_TIMESTAMP,
  justificacion VARCHAR(500),
  rango DECIMAL(18,4) DEFAULT 0,
  status INT DEFAULT 1,
  tipoarticulo INT DEFAULT 0,
  PRIMARY KEY (id_temporalventa)
);
CREATE TABLE tesoreriabanco (
  id_tesoreriabanco INT NOT NULL AUTO_INCREMENT,
  banco VARCHAR(255),
  status INT DEFAULT 1,
  PRIMARY KEY (id_tesoreriabanco)
);
CREATE TABLE tesoreriacaja (
  id_tesoreriacaja INT NOT NULL AUTO_INCREMENT,
  id_sucursal INT NOT NULL DEFAULT 0,
  id_usuario INT,
  id_usuarioactualiza INT,
  id_usuarioactualizasucursal INT,
  id_usuariosucursal INT,
  actualizacion DATETIME,
  corte INT DEFAULT 0,
  fechaalta DATETIME DEFAULT CURRENT_TIMESTAMP,
  fechacaja DATETIME,
  fechacorte DATETIME,
  importe DECIMAL(18,4) DEFAULT 0,
  status INT DEFAULT 1,
  PRIMARY KEY (id_tesoreriacaja, id_sucursal)
);
CREATE TABLE tesoreriacajamovimiento (
  id_tesoreriacajamovimiento INT NOT NULL AUTO_INCREMENT,
  id_sucursal INT,
  id_tabla INT,
  id_tesoreriacaja INT,
  id_tesoreriacajasucursal INT,
  id_tesoreriatipomovimiento INT,
  id_usuario INT,
  id_usuariosucursal INT,
  actualizacion DATETIME,
  detalle VARCHAR(500),
  fechaalta DATETIME DEFAULT CURRENT_TIMESTAMP,
  fechamovimiento DATETIME,
  importe DECIMAL(18,4) DEFAULT 0,
  status INT DEFAULT 1,
  tabla VARCHAR(100),
  PRIMARY KEY (id_tesoreriacajamovimiento)
);
CREATE TABLE tesoreriacorte (
  id_tesoreriacorte INT NOT NULL AUTO_INCREMENT,
  id_sucursal INT,
  id_usuario INT,
  id_usuariosucursal INT,
  fechaalta DATETIME DEFAULT CURRENT_TIMESTAMP,
  status INT DEFAULT 1,
  PRIMARY KEY (id_tesoreriacorte)
);
CREATE TABLE tesoreriacuenta (
  id_tesoreriacuenta INT NOT NULL AUTO_INCREMENT,
  id_tesoreriabanco INT,
  actualizacion DATETIME,
  clave VARCHAR(100),
  cuenta VARCHAR(255),
  descripcion VARCHAR(500),
  fechaalta DATETIME DEFAULT CURRENT_TIMESTAMP,
  principal INT DEFAULT 0,
  status INT DEFAULT 1,
  PRIMARY KEY (id_tesoreriacuenta)
);
CREATE TABLE tesoreriamovimientocuenta (
  id_tesoreriamovimientocuenta INT NOT NULL AUTO_INCREMENT,
  id_corte INT,
  id_cuentaporpagar INT,
  id_sucursal INT,
  id_tesoreriacuentadeposito INT,
  id_tesoreriacuentamovimiento INT,
  id_tesoreriatipomovimiento INT,
  id_usuario INT,
  id_usuariocancela INT,
  id_usuariocancelasucursal INT,
  id_usuariosucursal INT,
  actualizacion DATETIME,
  fechaalta DATETIME DEFAULT CURRENT_TIMESTAMP,
  fechareal DATETIME,
  importe DECIMAL(18,4) DEFAULT 0,
  inicial DECIMAL(18,4) DEFAULT 0,
  motivocancela VARCHAR(500),
  observacion VARCHAR(500),
  status INT DEFAULT 1,
  PRIMARY KEY (id_tesoreriamovimientocuenta)
);
CREATE TABLE tesoreriasaldo (
  id_tesoreriasaldo INT NOT NULL AUTO_INCREMENT,
  id_sucursal INT,
  id_tesoreriacuenta INT,
  id_usuario INT,
  id_usuariocancela INT,
  id_usuariosucursal INT,
  id_usuariosucursalcancela INT,
  actualizacion DATETIME,
  corte INT DEFAULT 0,
  diferencia DECIMAL(18,4) DEFAULT 0,
  fechaalta DATETIME DEFAULT CURRENT_TIMESTAMP,
  fechacancela DATETIME,
  fechacorte DATETIME,
  fechareal DATETIME,
  importe DECIMAL(18,4) DEFAULT 0,
  motivocancela VARCHAR(500),
  observacion VARCHAR(500),
  status INT DEFAULT 1,
  PRIMARY KEY (id_tesoreriasaldo)
);
CREATE TABLE tesoreriatipomovimiento (
  id_tesoreriatipomovimiento INT NOT NULL AUTO_INCREMENT,
  clave VARCHAR(100),
  status INT DEFAULT 1,
  tipo VARCHAR(100),
  PRIMARY KEY (id_tesoreriatipomovimiento)
);
CREATE TABLE tiempo (
  id_tiempo INT NOT NULL AUTO_INCREMENT,
  id_sucursal INT,
  id_usuariorepartidor INT,
  id_usuariorepartidorsucursal INT,
  id_venta INT,
  id_ventasucursal INT,
  actualizacion DATETIME,
  fechaalta DATETIME DEFAULT CURRENT_TIMESTAMP,
  horapaquete DATETIME,
  horaventa DATETIME,
  horavuelta DATETIME,
  status INT DEFAULT 1,
  PRIMARY KEY (id_tiempo)
);
CREATE TABLE tiempoproduccion (
  id_tiempoproduccion INT NOT NULL AUTO_INCREMENT,
  id_articulo INT,
  id_usuarioactualizacion INT,
  id_usuarioalta INT,
  id_usuarioaltasucursal INT,
  id_usuariosucursalactualizacion INT,
  fechaalta DATETIME DEFAULT CURRENT_TIMESTAMP,
  status INT DEFAULT 1,
  tiempo_produccion VARCHAR(8),
  PRIMARY KEY (id_tiempoproduccion)
);
CREATE TABLE tipo_suceso (
  id_tiposuceso INT NOT NULL AUTO_INCREMENT,
  clave VARCHAR(100),
  id_criterioaceptacion INT,
  descripcion VARCHAR(500),
  fechaalta DATETIME DEFAULT CURRENT_TIMESTAMP,
  status INT DEFAULT 1,
  sistema VARCHAR(255),
  PRIMARY KEY (id_tiposuceso)
);
CREATE TABLE tipoarticulo (
  id_tipoarticulo INT NOT NULL AUTO_INCREMENT,
  costo DECIMAL(18,4) DEFAULT 0,
  gasto INT DEFAULT 0,
  status INT DEFAULT 1,
  tipo VARCHAR(100),
  PRIMARY KEY (id_tipoarticulo)
);
CREATE TABLE tipoarticuloproveedor (
  id_tipoarticuloproveedor INT NOT NULL AUTO_INCREMENT,
  status INT DEFAULT 1,
  tipo VARCHAR(100),
  PRIMARY KEY (id_tipoarticuloproveedor)
);
CREATE TABLE tipocompra (
  id_tipocompra INT NOT NULL AUTO_INCREMENT,
  tipo VARCHAR(100),
  fechaalta DATETIME DEFAULT CURRENT_TIMESTAMP,
  status INT DEFAULT 1,
  actualizacion DATETIME,
  gasto INT DEFAULT 0,
  proveedor INT DEFAULT 0,
  PRIMARY KEY (id_tipocompra)
);
CREATE TABLE tipodescuento (
  id_tipodescuento INT NOT NULL AUTO_INCREMENT,
  dinero INT DEFAULT 0,
  simbolo VARCHAR(10),
  status INT DEFAULT 1,
  PRIMARY KEY (id_tipodescuento)
);
CREATE TABLE tipoetiqueta (
  id_tipoetiqueta INT NOT NULL AUTO_INCREMENT,
  tipo VARCHAR(100),
  PRIMARY KEY (id_tipoetiqueta)
);
CREATE TABLE tipofaltante (
  id_tipofaltante INT NOT NULL AUTO_INCREMENT,
  tipo VARCHAR(100),
  status INT DEFAULT 1,
  PRIMARY KEY (id_tipofaltante)
);
CREATE TABLE tipoinventario (
  id_tipoinventario INT NOT NULL AUTO_INCREMENT,
  tipo VARCHAR(100),
  dias INT DEFAULT 0,
  fechaalta DATETIME DEFAULT CURRENT_TIMESTAMP,
  status INT DEFAULT 1,
  actualizacion DATETIME,
  PRIMARY KEY (id_tipoinventario)
);
CREATE TABLE tipomedidaarticulo (
  id_tipomedidaarticulo INT NOT NULL AUTO_INCREMENT,
  status INT DEFAULT 1,
  tipo VARCHAR(100),
  PRIMARY KEY (id_tipomedidaarticulo)
);
CREATE TABLE tipomedio (
  id_tipomedio INT NOT NULL AUTO_INCREMENT,
  medio VARCHAR(255),
  status INT DEFAULT 1,
  PRIMARY KEY (id_tipomedio)
);
CREATE TABLE tipomovimientocaja (
  id_tipomovimientocaja INT NOT NULL AUTO_INCREMENT,
  descripcion VARCHAR(500),
  id_caja INT,
  status INT DEFAULT 1,
  PRIMARY KEY (id_tipomovimientocaja)
);
CREATE TABLE tipomovimientoinventario (
  id_tipomovimientoinventario INT NOT NULL AUTO_INCREMENT,
  tipo VARCHAR(100),
  fechaalta DATETIME DEFAULT CURRENT_TIMESTAMP,
  status INT DEFAULT 1,
  actualizacion DATETIME,
  tipooperacion INT DEFAULT 0,
  traspaso INT DEFAULT 0,
  ajuste INT DEFAULT 0,
  compra INT DEFAULT 0,
  comprainterna INT DEFAULT 0,
  consumoarea INT DEFAULT 0,
  conversion INT DEFAULT 0,
  inventarioinicial INT DEFAULT 0,
  merma INT DEFAULT 0,
  produccion INT DEFAULT 0,
  venta INT DEFAULT 0,
  ventainterna INT DEFAULT 0,
  PRIMARY KEY (id_tipomovimientoinventario)
);
CREATE TABLE tipopagocompra (
  id_tipopagocompra INT NOT NULL AUTO_INCREMENT,
  tipo VARCHAR(100),
  fechaalta DATETIME DEFAULT CURRENT_TIMESTAMP,
  status INT DEFAULT 1,
  actualizacion DATETIME,
  contado INT DEFAULT 0,
  PRIMARY KEY (id_tipopagocompra)
);
CREATE TABLE tipopagofaltante (
  id_tipopagofaltante INT NOT NULL AUTO_INCREMENT,
  status INT DEFAULT 1,
  tipo VARCHAR(100),
  PRIMARY KEY (id_tipopagofaltante)
);
CREATE TABLE tipopagoventa (
  id_tipopagoventa INT NOT NULL AUTO_INCREMENT,
  tipo VARCHAR(100),
  fechaalta DATETIME DEFAULT CURRENT_TIMESTAMP,
  status INT DEFAULT 1,
  actualizacion DATETIME,
  credito INT DEFAULT 0,
  efectivo INT DEFAULT 0,
  PRIMARY KEY (id_tipopagoventa)
);
CREATE TABLE tipoplazocompra (
  id_tipoplazocompra INT NOT NULL AUTO_INCREMENT,
  cantidad INT DEFAULT 0,
  plazo VARCHAR(255),
  fechaalta DATETIME DEFAULT CURRENT_TIMESTAMP,
  status INT DEFAULT 1,
  actualizacion DATETIME,
  PRIMARY KEY (id_tipoplazocompra)
);
CREATE TABLE tipoqueja (
  id_tipoqueja INT NOT NULL AUTO_INCREMENT,
  status INT DEFAULT 1,
  tipo VARCHAR(100),
  PRIMARY KEY (id_tipoqueja)
);
CREATE TABLE tiporeporte (
  id_tiporeporte INT NOT NULL AUTO_INCREMENT,
  nombre VARCHAR(255),
  status INT DEFAULT 1,
  PRIMARY KEY (id_tiporeporte)
);
CREATE TABLE tiposalida (
  id_tiposalida INT NOT NULL AUTO_INCREMENT,
  tipo VARCHAR(100),
  PRIMARY KEY (id_tiposalida)
);
CREATE TABLE tipotiempo (
  id_tipotiempo INT NOT NULL AUTO_INCREMENT,
  descripcion VARCHAR(500),
  status INT DEFAULT 1,
  PRIMARY KEY (id_tipotiempo)
);
CREATE TABLE tipousuario (
  id_tipousuario INT NOT NULL AUTO_INCREMENT,
  administrativo INT DEFAULT 0,
  repartidor INT DEFAULT 0,
  status INT DEFAULT 1,
  supervisor INT DEFAULT 0,
  tipo VARCHAR(100),
  PRIMARY KEY (id_tipousuario)
);
CREATE TABLE tipoventa (
  id_tipoventa INT NOT NULL AUTO_INCREMENT,
  tipo VARCHAR(100),
  fechaalta DATETIME DEFAULT CURRENT_TIMESTAMP,
  status INT DEFAULT 1,
  actualizacion DATETIME,
  consumo INT DEFAULT 0,
  cortesia INT DEFAULT 0,
  domicilio INT DEFAULT 0,
  mostrador INT DEFAULT 0,
  PRIMARY KEY (id_tipoventa)
);
CREATE TABLE transferenciainterna (
  id_transferenciainterna INT NOT NULL AUTO_INCREMENT,
  id_sucursal INT NOT NULL DEFAULT 0,
  id_sucursaltransferenciainterna INT,
  id_usuariosucursal_transferenciainterna INT,
  id_usuariotransferenciainterna INT,
  fechaalta DATETIME DEFAULT CURRENT_TIMESTAMP,
  observaciones VARCHAR(500),
  status INT DEFAULT 1,
  PRIMARY KEY (id_transferenciainterna, id_sucursal)
);
CREATE TABLE transferenciainternadetalle (
  id_transferenciainternadetalle INT NOT NULL AUTO_INCREMENT,
  id_transferenciainternasucursal INT,
  id_articulo INT,
  id_sucursal INT,
  id_transferenciainterna INT,
  fechaalta DATETIME DEFAULT CURRENT_TIMESTAMP,
  pidio VARCHAR(255),
  status INT DEFAULT 1,
  tenia VARCHAR(255),
  tiene VARCHAR(255),
  PRIMARY KEY (id_transferenciainternadetalle)
);
CREATE TABLE unidad (
  id_unidad INT NOT NULL AUTO_INCREMENT,
  unidad VARCHAR(255),
  fechaalta DATETIME DEFAULT CURRENT_TIMESTAMP,
  status INT DEFAULT 1,
  actualizacion DATETIME,
  contenedor DECIMAL(18,4) DEFAULT 0,
  PRIMARY KEY (id_unidad)
);
CREATE TABLE usuario (
  id_usuario INT NOT NULL AUTO_INCREMENT,
  id_mensajeria INT,
  id_perfil INT,
  id_sucursal INT NOT NULL DEFAULT 0,
  id_sucursalactualiza INT,
  id_tipousuario INT,
  activotemporal INT DEFAULT 0,
  actualizacion DATETIME,
  apellido VARCHAR(255),
  caja VARCHAR(255),
  fechaalta DATETIME DEFAULT CURRENT_TIMESTAMP,
  fechavalida DATETIME,
  nombre VARCHAR(255),
  password VARCHAR(64),
  status INT DEFAULT 1,
  temporal VARCHAR(64),
  usuario VARCHAR(255),
  PRIMARY KEY (id_usuario, id_sucursal)
);
CREATE TABLE usuario_huella (
  id_usuario_huella INT NOT NULL AUTO_INCREMENT,
  id_sucursal INT,
  id_sucursalactualiza INT,
  id_usuario INT,
  id_usuariosucursal INT,
  actualizacion DATETIME,
  dedo INT DEFAULT 0,
  fechaalta DATETIME DEFAULT CURRENT_TIMESTAMP,
  imagen LONGBLOB,
  status INT DEFAULT 1,
  PRIMARY KEY (id_usuario_huella)
);
CREATE TABLE usuariosesion (
  id_usuariosesion INT NOT NULL AUTO_INCREMENT,
  id_sucursal INT,
  id_usuario INT,
  id_usuariosucursal INT,
  activo INT DEFAULT 0,
  fechaalta DATETIME DEFAULT CURRENT_TIMESTAMP,
  ip VARCHAR(255),
  PRIMARY KEY (id_usuariosesion)
);
CREATE TABLE usuariosucursal (
  id_usuariosucursal INT NOT NULL AUTO_INCREMENT,
  id_sucursal INT,
  id_sucursalactualiza INT,
  id_sucursalalta INT,
  id_usuario INT,
  id_usuariosucursalalta INT,
  actualizacion DATETIME,
  fechaalta DATETIME DEFAULT CURRENT_TIMESTAMP,
  status INT DEFAULT 1,
  PRIMARY KEY (id_usuariosucursal)
);
CREATE TABLE valoresretiros (
  id_valoresretiros INT NOT NULL AUTO_INCREMENT,
  id_sucursal INT,
  id_sucursalalta INT,
  id_usuario INT,
  id_usuariosucursal INT,
  fechaalta DATETIME DEFAULT CURRENT_TIMESTAMP,
  fecharecoleccion DATETIME,
  observacion VARCHAR(500),
  observaciontesoreria VARCHAR(500),
  retirosrecibidos DECIMAL(18,4) DEFAULT 0,
  status INT DEFAULT 1,
  totalentregado DECIMAL(18,4) DEFAULT 0,
  totalrecibido DECIMAL(18,4) DEFAULT 0,
  PRIMARY KEY (id_valoresretiros)
);
CREATE TABLE variablessistema (
  id_variablessistema INT NOT NULL AUTO_INCREMENT,
  configuracion VARCHAR(255),
  valor VARCHAR(255),
  PRIMARY KEY (id_variablessistema)
);
CREATE TABLE variablessistemaglobales (
  id_variablessistemaglobales INT NOT NULL AUTO_INCREMENT,
  id_sucursalactualiza INT,
  configuracion VARCHAR(255),
  status INT DEFAULT 1,
  valor VARCHAR(255),
  PRIMARY KEY (id_variablessistemaglobales)
);
CREATE TABLE venta (
  id_venta INT NOT NULL AUTO_INCREMENT,
  id_caja INT,
  id_cajasucursal INT,
  id_cajaturno INT,
  id_cliente INT,
  id_clienteremoto INT,
  id_clientesucursal INT,
  id_suctodopagado INT,
  id_sucursal INT NOT NULL DEFAULT 0,
  id_tarjetapuntos INT,
  id_tipopagoventa INT,
  id_tipoventa INT,
  id_usuario INT,
  id_usuariosucursal INT,
  id_ventaweb INT,
  actualizacion DATETIME,
  alias_cliente VARCHAR(255) DEFAULT '',
  direccion VARCHAR(500),
  efectivo DECIMAL(18,4) DEFAULT 0,
  esrappi INT DEFAULT 0,
  fechaalta DATETIME DEFAULT CURRENT_TIMESTAMP,
  observacion VARCHAR(500),
  pagototal DECIMAL(18,4) DEFAULT 0,
  parallevar INT DEFAULT 0,
  saldopuntos DECIMAL(18,4) DEFAULT 0,
  status INT DEFAULT 1,
  todopagado INT DEFAULT 0,
  PRIMARY KEY (id_venta, id_sucursal)
);
CREATE TABLE ventaconsumo (
  id_ventaconsumo INT NOT NULL AUTO_INCREMENT,
  id_sucursal INT,
  id_usuario INT,
  id_usuarioactualiza INT,
  id_usuariosucursal INT,
  actualizacion DATETIME,
  fechaalta DATETIME DEFAULT CURRENT_TIMESTAMP,
  status INT DEFAULT 1,
  PRIMARY KEY (id_ventaconsumo)
);
CREATE TABLE ventaconsumodetalle (
  id_ventaconsumodetalle INT NOT NULL AUTO_INCREMENT,
  id_articulo INT,
  id_sucursal INT,
  id_ventaconsumo INT,
  cantidad DECIMAL(18,4) DEFAULT 0,
  fechaalta DATETIME DEFAULT CURRENT_TIMESTAMP,
  preciou DECIMAL(18,4) DEFAULT 0,
  status INT DEFAULT 1,
  total DECIMAL(18,4) DEFAULT 0,
  PRIMARY KEY (id_ventaconsumodetalle)
);
CREATE TABLE ventadetalle (
  id_ventadetalle INT NOT NULL AUTO_INCREMENT,
  id_articulo INT,
  id_articulopromo INT,
  id_promocion INT,
  id_sucursal INT NOT NULL DEFAULT 0,
  id_venta INT,
  id_ventasucursal INT,
  cantidad DECIMAL(18,4) DEFAULT 0,
  costo DECIMAL(18,4) DEFAULT 0,
  fechaalta DATETIME DEFAULT CURRENT_TIMESTAMP,
  observacion VARCHAR(500),
  status INT DEFAULT 1,
  PRIMARY KEY (id_ventadetalle, id_sucursal)
);
CREATE TABLE ventadetallepago (
  id_ventadetallepago INT NOT NULL AUTO_INCREMENT,
  id_remoto INT,
  id_sucursal INT,
  id_tipopagoventa INT,
  id_venta INT,
  id_ventasucursal INT,
  codigoout VARCHAR(255),
  fechaalta DATETIME DEFAULT CURRENT_TIMESTAMP,
  importereal DECIMAL(18,4) DEFAULT 0,
  status INT DEFAULT 1,
  PRIMARY KEY (id_ventadetallepago)
);
CREATE TABLE ventadetallesub (
  idventasubdetalle INT NOT NULL AUTO_INCREMENT,
  id_articulo INT,
  id_sucursal INT,
  id_ventadetalle INT,
  id_ventadetallesucursal INT,
  cambio DECIMAL(18,4) DEFAULT 0,
  cantidad DECIMAL(18,4) DEFAULT 0,
  costo DECIMAL(18,4) DEFAULT 0,
  status INT DEFAULT 1,
  PRIMARY KEY (idventasubdetalle)
);
CREATE TABLE ventaexterna (
  id_ventaexterna INT NOT NULL AUTO_INCREMENT,
  id_sucursal INT NOT NULL DEFAULT 0,
  id_tipopagoventa INT,
  id_tipoventa INT,
  id_usuario INT,
  id_usuariosucursal INT,
  actualizacion DATETIME,
  alias_cliente VARCHAR(255),
  fechaalta DATETIME DEFAULT CURRENT_TIMESTAMP,
  observacion VARCHAR(500),
  pagototal DECIMAL(18,4) DEFAULT 0,
  status INT DEFAULT 1,
  PRIMARY KEY (id_ventaexterna, id_sucursal)
);
CREATE TABLE ventaexternadetalle (
  id_ventaexternadetalle INT NOT NULL AUTO_INCREMENT,
  id_articulo INT,
  id_sucursal INT,
  id_ventaexterna INT,
  id_ventaexternasucursal INT,
  actualizacion DATETIME,
  cantidad DECIMAL(18,4) DEFAULT 0,
  costo DECIMAL(18,4) DEFAULT 0,
  fechaalta DATETIME DEFAULT CURRENT_TIMESTAMP,
  status INT DEFAULT 1,
  PRIMARY KEY (id_ventaexternadetalle)
);
CREATE TABLE ventaexternadetallepago (
  id_ventaexternadetallepago INT NOT NULL AUTO_INCREMENT,
  id_sucursal INT,
  id_tipopagoventa INT,
  id_ventaexterna INT,
  id_ventaexternasucursal INT,
  actualizacion DATETIME,
  detalle VARCHAR(500),
  fechaalta DATETIME DEFAULT CURRENT_TIMESTAMP,
  importe DECIMAL(18,4) DEFAULT 0,
  importereal DECIMAL(18,4) DEFAULT 0,
  status INT DEFAULT 1,
  PRIMARY KEY (id_ventaexternadetallepago)
);
CREATE TABLE ventainterna (
  id_ventainterna INT NOT NULL AUTO_INCREMENT,
  id_compra INT,
  id_comprasucursal INT,
  id_sucursal INT NOT NULL DEFAULT 0,
  id_sucursalactualiza INT,
  id_sucursalsurte INT,
  id_sucursalventa INT,
  id_usuariocompra INT,
  id_usuariocomprasucursal INT,
  id_usuarioventa INT,
  id_usuarioventasucursal INT,
  actualizacion DATETIME,
  detalle VARCHAR(500),
  fechaalta DATETIME DEFAULT CURRENT_TIMESTAMP,
  foliopedido INT,
  mananatarde INT DEFAULT 0,
  pagototal DECIMAL(18,4) DEFAULT 0,
  status INT DEFAULT 1,
  surtido INT DEFAULT 0,
  traspaso INT DEFAULT 0,
  PRIMARY KEY (id_ventainterna, id_sucursal)
);
CREATE TABLE ventainternadetalle (
  id_ventainternadetalle INT NOT NULL AUTO_INCREMENT,
  id_articulo INT,
  id_codigobarra INT,
  id_lote INT,
  id_sucursal INT NOT NULL DEFAULT 0,
  id_sucursalactualiza INT,
  id_ventainterna INT,
  id_ventainternasucursal INT,
  actualizacion DATETIME,
  cantidad DECIMAL(18,4) DEFAULT 0,
  cantidadtotal DECIMAL(18,4) DEFAULT 0,
  fechaalta DATETIME DEFAULT CURRENT_TIMESTAMP,
  preciototal DECIMAL(18,4) DEFAULT 0,
  preciounitario DECIMAL(18,4) DEFAULT 0,
  status INT DEFAULT 1,
  PRIMARY KEY (id_ventainternadetalle, id_sucursal)
);
CREATE TABLE ventainternadetalleprecio (
  id_ventainternadetalleprecio INT NOT NULL AUTO_INCREMENT,
  id_compraprecioarticulo INT,
  id_compraprecioarticulosucursal INT,
  id_sucursal INT,
  id_ventainternadetalle INT,
  id_ventainternadetallesucursal INT,
  cantidad DECIMAL(18,4) DEFAULT 0,
  fechaalta DATETIME DEFAULT CURRENT_TIMESTAMP,
  preciototal DECIMAL(18,4) DEFAULT 0,
  preciounitario DECIMAL(18,4) DEFAULT 0,
  status INT DEFAULT 1,
  PRIMARY KEY (id_ventainternadetalleprecio)
);
CREATE TABLE ventana (
  id_ventana INT NOT NULL AUTO_INCREMENT,
  id_catalogo INT,
  fechaalta DATETIME DEFAULT CURRENT_TIMESTAMP,
  formname VARCHAR(255),
  nombre VARCHAR(255),
  principal INT DEFAULT 0,
  status INT DEFAULT 1,
  PRIMARY KEY (id_ventana)
);
CREATE TABLE ventanadetalles (
  id_ventanadetalles INT NOT NULL AUTO_INCREMENT,
  id_ventana INT,
  fechaalta DATETIME DEFAULT CURRENT_TIMESTAMP,
  nombre VARCHAR(255),
  nombreobjeto VARCHAR(255),
  status INT DEFAULT 1,
  tipoobjeto VARCHAR(255),
  PRIMARY KEY (id_ventanadetalles)
);
CREATE TABLE ventatmp (
  id_venta INT NOT NULL AUTO_INCREMENT,
  id_cliente INT,
  id_clienteremoto INT,
  id_clientesucursal INT,
  id_plataforma INT,
  id_remoto INT,
  id_sucursal INT,
  id_sucursalactualiza INT,
  id_sucursalenvia INT,
  id_tabla INT,
  id_tablasucursal INT,
  id_tarjetapuntos INT,
  id_tarjetapuntossucursal INT,
  id_tipopagoventa INT,
  id_tipoventa INT,
  id_usuario INT,
  id_usuariosucursal INT,
  id_ventaweb INT DEFAULT 0,
  actualizacion DATETIME,
  alerta_30min INT DEFAULT 0,
  alias_cliente VARCHAR(255),
  cobrado INT DEFAULT 0,
  descuentopuntos DECIMAL(18,4) DEFAULT 0,
  detalle VARCHAR(500),
  direccion VARCHAR(500),
  efectivo DECIMAL(18,4) DEFAULT 0,
  enviado_por_telefono INT DEFAULT 0,
  fechaalta DATETIME DEFAULT CURRENT_TIMESTAMP,
  fechaentrega DATETIME,
  motivocancela VARCHAR(500),
  observacion VARCHAR(500),
  pagototal DECIMAL(18,4) DEFAULT 0,
  pasoporel INT DEFAULT 0,
  pedido_mas_tarde INT DEFAULT 0,
  recibido INT DEFAULT 0,
  saldopuntos DECIMAL(18,4) DEFAULT 0,
  status INT DEFAULT 1,
  tabla VARCHAR(100),
  todopagado INT DEFAULT 0,
  PRIMARY KEY (id_venta)
);
CREATE TABLE ventatmpdetalle (
  id_ventadetalle INT NOT NULL AUTO_INCREMENT,
  id_articulo INT,
  id_articulopromo INT,
  id_promocion INT,
  id_remoto INT,
  id_sucursal INT,
  id_sucursalactualiza INT,
  id_venta INT,
  id_ventasucursal INT,
  actualizacion DATETIME,
  cantidad DECIMAL(18,4) DEFAULT 0,
  costo DECIMAL(18,4) DEFAULT 0,
  fechaalta DATETIME DEFAULT CURRENT_TIMESTAMP,
  observacion VARCHAR(500),
  status INT DEFAULT 1,
  PRIMARY KEY (id_ventadetalle)
);
CREATE TABLE ventatmpdetallepago (
  id_ventatmpdetallepago INT NOT NULL AUTO_INCREMENT,
  id_remoto INT,
  id_sucursal INT,
  id_tipopagoventa INT,
  id_ventatmp INT,
  id_ventatmpsucursal INT,
  detalle VARCHAR(500),
  fechaalta DATETIME DEFAULT CURRENT_TIMESTAMP,
  importe DECIMAL(18,4) DEFAULT 0,
  importereal DECIMAL(18,4) DEFAULT 0,
  log_app TEXT,
  status INT DEFAULT 1,
  PRIMARY KEY (id_ventatmpdetallepago)
);
CREATE TABLE ventatmpdetallesub (
  idventasubdetalle INT NOT NULL AUTO_INCREMENT,
  id_articulo INT,
  id_remoto INT,
  id_sucursal INT,
  id_sucursalactualiza INT,
  id_ventadetalle INT,
  id_ventadetallesucursal INT,
  actualizacion DATETIME,
  cambio DECIMAL(18,4) DEFAULT 0,
  cantidad DECIMAL(18,4) DEFAULT 0,
  costo DECIMAL(18,4) DEFAULT 0,
  fechaalta DATETIME DEFAULT CURRENT_TIMESTAMP,
  observacion VARCHAR(500),
  status INT DEFAULT 1,
  PRIMARY KEY (idventasubdetalle)
);
CREATE TABLE zona (
  id_zona INT NOT NULL AUTO_INCREMENT,
  actualizacion DATETIME,
  correo VARCHAR(255),
  descripcion VARCHAR(500),
  fechaenvio DATETIME,
  status INT DEFAULT 1,
  PRIMARY KEY (id_zona)
);

-- Branch point-of-sale database reached through ClassConexionSucursal (host = sucursal.ip).
DROP DATABASE IF EXISTS lannenex;
CREATE DATABASE lannenex CHARACTER SET utf8mb4 COLLATE utf8mb4_general_ci;
CREATE TABLE lannenex.caja LIKE lannenexadministrativo.caja;
CREATE TABLE lannenex.cajaturno LIKE lannenexadministrativo.cajaturno;
CREATE TABLE lannenex.compraprecioarticulo LIKE lannenexadministrativo.compraprecioarticulo;
CREATE TABLE lannenex.cortesia LIKE lannenexadministrativo.cortesia;
CREATE TABLE lannenex.criterios_aceptacion LIKE lannenexadministrativo.criterios_aceptacion;
CREATE TABLE lannenex.inventariofisico LIKE lannenexadministrativo.inventariofisico;
CREATE TABLE lannenex.inventariomovimiento LIKE lannenexadministrativo.inventariomovimiento;
CREATE TABLE lannenex.inventariomovimientodetalle LIKE lannenexadministrativo.inventariomovimientodetalle;
CREATE TABLE lannenex.inventariomovimientodetalleprecio LIKE lannenexadministrativo.inventariomovimientodetalleprecio;
CREATE TABLE lannenex.log LIKE lannenexadministrativo.log;
CREATE TABLE lannenex.sucesos LIKE lannenexadministrativo.sucesos;
CREATE TABLE lannenex.sucursal LIKE lannenexadministrativo.sucursal;
CREATE TABLE lannenex.tarjetapuntos LIKE lannenexadministrativo.tarjetapuntos;
CREATE TABLE lannenex.tarjetapuntosmovimiento LIKE lannenexadministrativo.tarjetapuntosmovimiento;
CREATE TABLE lannenex.tiempo LIKE lannenexadministrativo.tiempo;
CREATE TABLE lannenex.tipo_suceso LIKE lannenexadministrativo.tipo_suceso;
CREATE TABLE lannenex.tipopagoventa LIKE lannenexadministrativo.tipopagoventa;
CREATE TABLE lannenex.tipoventa LIKE lannenexadministrativo.tipoventa;
CREATE TABLE lannenex.usuario LIKE lannenexadministrativo.usuario;
CREATE TABLE lannenex.venta LIKE lannenexadministrativo.venta;
CREATE TABLE lannenex.ventadetallepago LIKE lannenexadministrativo.ventadetallepago;
CREATE TABLE lannenex.ventatmp LIKE lannenexadministrativo.ventatmp;
