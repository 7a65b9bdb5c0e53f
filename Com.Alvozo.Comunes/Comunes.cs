using System;
using System.Collections.Generic;
using System.Data;
using System.IO;
using Microsoft.VisualBasic;

namespace Com.Alvozo.Comunes.My
{
    [System.ComponentModel.EditorBrowsable(System.ComponentModel.EditorBrowsableState.Never)]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("MyTemplate", "8.0.0.0")]
    internal class MyApplication : Microsoft.VisualBasic.ApplicationServices.ApplicationBase
{
        [System.Diagnostics.DebuggerNonUserCode()]
        public MyApplication()
        {
        }
}
}

namespace Com.Alvozo.Comunes.My
{
    [System.ComponentModel.EditorBrowsable(System.ComponentModel.EditorBrowsableState.Never)]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("MyTemplate", "8.0.0.0")]
    internal class MyComputer : Microsoft.VisualBasic.Devices.Computer
    {

        [System.Diagnostics.DebuggerHidden()]
        [System.ComponentModel.EditorBrowsable(System.ComponentModel.EditorBrowsableState.Never)]
        public MyComputer() : base()
        {
        }
}
}
namespace Com.Alvozo.Comunes
{
	public class Crypto
	{
		[System.Diagnostics.DebuggerNonUserCode()]
		public Crypto()
		{
		}
		
		public static string Encriptar(string cadena, string sal)
		{
			var md5 = new System.Security.Cryptography.MD5CryptoServiceProvider();
			System.Text.UTF8Encoding encode;
			encode = new System.Text.UTF8Encoding();
			var arr = md5.ComputeHash(encode.GetBytes(cadena + sal));
			return Convert.ToBase64String(arr);
		}
		public string ConvToHex(int x)
		{
			string functionReturnValue = null;
			if (x > 9)
			{
				functionReturnValue = Strings.Chr(x + 55).ToString();
			}
			else
			{
				functionReturnValue = x.ToString();
			}
			return functionReturnValue;
		}
		public object EncriptarDatos(object DataValue)
		{
			object functionReturnValue = null;
			string TempStr = "";
			string a = null;
			int b = 0;
			int i = 0;
			for (i = 1; i <= Strings.Len(DataValue); i++)
			{
				a = Strings.Mid(DataValue.ToString(), i, 1);
				b = Convert.ToInt32(Conversion.Int(Strings.Asc(a) / 16d));
				if (b * 16 < Strings.Asc(a))
				{
					string c = ConvToHex(Strings.Asc(a) - b * 16);
					TempStr += ConvToHex(b) + c;
				}
				else
				{
					TempStr += ConvToHex(b) + "0";
				}
			}
			functionReturnValue = TempStr;
			return functionReturnValue;
		}
		public int ConvToInt(string x)
		{
			int functionReturnValue = 0;
			string FirstByte = Strings.Mid(x, 1, 1);
			string SecondByte = Strings.Mid(x, 2, 1);
			if (Information.IsNumeric(FirstByte))
			{
				functionReturnValue = Convert.ToInt32(16 * Conversion.Int(Convert.ToDouble(FirstByte)));
			}
			else
			{
				functionReturnValue = (Strings.Asc(FirstByte) - 55) * 16;
			}
			if (Information.IsNumeric(SecondByte))
			{
				functionReturnValue = Convert.ToInt32((functionReturnValue + Conversion.Int(Convert.ToDouble(SecondByte))));
			}
			else
			{
				functionReturnValue = functionReturnValue + (Strings.Asc(SecondByte) - 55);
			}
			return functionReturnValue;
		}
		public object DesencriptarDatos(object DataValue)
		{
			object functionReturnValue = null;
			string TempString = null;
			string NrStr = "";
			int i = 0;
			for (i = 1; i <= Strings.Len(DataValue); i += 2)
			{
				TempString = Strings.Mid(DataValue.ToString(), i, 2);
				NrStr += Strings.Chr(ConvToInt(TempString)).ToString();
			}
			functionReturnValue = NrStr;
			return functionReturnValue;
		}
	}
}

namespace Com.Alvozo.Comunes.Email
{
	public class EmailSender
	{
		[System.Diagnostics.DebuggerNonUserCode()]
		public EmailSender()
		{
		}

		//Informa el fin de cada envío asincrónico hecho con un cliente que crea esta clase: e.UserState es el userToken y e.Error el error, si lo hubo
		public event System.Net.Mail.SendCompletedEventHandler OnEnvioEmailCompleted;
		
		public void EnviarMail(System.Net.Mail.SmtpClient smtpHost, System.Net.Mail.MailMessage mimeMessage)
		{
			Enviar(smtpHost, mimeMessage);
		}
		
		public void EnviarMailAsync(System.Net.Mail.SmtpClient smtpHost, System.Net.Mail.MailMessage mimeMessage, object userToken)
		{
			EnviarAsync(smtpHost, mimeMessage, userToken);
		}
		
		public void EnviarMail(string servidor, string puerto, string desde, string contrasena, System.Net.Mail.MailMessage mimeMessage)
		{
			Enviar(servidor, puerto, desde, contrasena, mimeMessage);
		}
		
		public void EnviarMail(string servidor, string puerto, string desde, string contrasena, System.Net.Mail.MailMessage mimeMessage, object userToken)
		{
			EnviarAsync(servidor, puerto, desde, contrasena, mimeMessage, userToken);
		}
		
		//Sobrecarga del metodo para enviar mensaje
		public void EnviarMail(string servidor, string puerto, string contrasena, string desde, string para, string subject, string body, bool isBodyHtml, string[] conCopia, string[] attachments)
		{
			System.Net.Mail.MailMessage myMessage = PrepararMail(desde, para, subject, body, isBodyHtml, conCopia, attachments);
			Enviar(servidor, puerto, desde, contrasena, myMessage);
		}

		//Sobrecarga del metodo para enviar mensaje
		public void EnviarMailAsync(string servidor, string puerto, string contrasena, string desde, string para, string subject, string body, bool isBodyHtml, string[] conCopia, string[] attachments, object userToken)
		{
			System.Net.Mail.MailMessage myMessage = PrepararMail(desde, para, subject, body, isBodyHtml, conCopia, attachments);
			EnviarAsync(servidor, puerto, desde, contrasena, myMessage, userToken);
		}
		
		//Sobrecarga del metodo para enviar mensaje
		public void EnviarMail(System.Net.Mail.SmtpClient smtpHost, string desde, string para, string subject, string body, bool isBodyHtml, string[] conCopia, string[] attachments)
		{
			System.Net.Mail.MailMessage myMessage = PrepararMail(desde, para, subject, body, isBodyHtml, conCopia, attachments);
			Enviar(smtpHost, myMessage);
		}

		private System.Net.Mail.MailMessage PrepararMail(string desde, string para, string subject, string body, bool isBodyHtml, string[] conCopia, string[] attachments)
		{
			var mm = new System.Net.Mail.MailMessage(desde, para, subject, body);

			if (!(conCopia == null)) {
				foreach (var correo in conCopia) {
					var mailAdd = new System.Net.Mail.MailAddress(correo);
					mm.CC.Add(mailAdd);
				}
			}
				
			if (!(attachments == null)) {
				foreach (var apuntador in attachments) {
					FileInfo file = new FileInfo(apuntador);
					if (!file.Exists) {
						throw new System.IO.FileNotFoundException("Archivo no encontrado", file.FullName);
					}
					System.Net.Mail.Attachment att = new System.Net.Mail.Attachment(file.FullName);
					mm.Attachments.Add(att);
				}
			}
			mm.IsBodyHtml = isBodyHtml;
			return mm;
		}



		private void EnviarAsync(string smtpHost, System.Net.Mail.MailMessage mimeMessage, object userToken)
		{
			var client = new System.Net.Mail.SmtpClient(smtpHost);
			client.SendCompleted += (sender, e) => OnEnvioEmailCompleted?.Invoke(sender, e);
			EnviarAsync(client, mimeMessage, userToken);
		}
		
		//Metodo para enviar mensaje en segundo plano
		private void EnviarAsync(System.Net.Mail.SmtpClient smtpHost, System.Net.Mail.MailMessage mimeMessage, object userToken)
		{
			smtpHost.SendAsync(mimeMessage, userToken);
		}
		
		//Sobrecarga asincrónica para enviar mensaje
		private void EnviarAsync(string servidor, string puerto, string desde, string contrasena, System.Net.Mail.MailMessage mimeMessage, object userToken)
		{
			var client = new System.Net.Mail.SmtpClient();
			client.Credentials = new System.Net.NetworkCredential(desde, contrasena);
			client.Port = Convert.ToInt32(puerto);
			client.Host = servidor;
			client.SendCompleted += (sender, e) => OnEnvioEmailCompleted?.Invoke(sender, e);
			EnviarAsync(client, mimeMessage, userToken);
		}
		
		//Sobrecarga para enviar mensaje
		private void Enviar(string servidor, string puerto, string desde, string contrasena, System.Net.Mail.MailMessage mimeMessage)
		{
			using (System.Net.Mail.SmtpClient client = new System.Net.Mail.SmtpClient())
			{
				client.Credentials = new System.Net.NetworkCredential(desde, contrasena);
				client.Port = Convert.ToInt32(puerto);
				client.Host = servidor;
				Enviar(client, mimeMessage);
			}
		}
		
		//Metodo para enviar mensaje
		private void Enviar(System.Net.Mail.SmtpClient smtpHost, System.Net.Mail.MailMessage mimeMessage)
		{
			try
			{
				smtpHost.Send(mimeMessage);
			}
			catch (Exception ex)
			{
				SysLogger.LogException(ex);
				throw;
			}
		}

		public void EnviarCorreo(string Servidor, string Puerto, string Remite, string Para, string Asunto, string Mensaje)
		{
			var mm = new System.Net.Mail.MailMessage();
			mm.To.Add(Para);
			mm.From = new System.Net.Mail.MailAddress(Remite, Para);
			mm.SubjectEncoding = System.Text.Encoding.UTF8;
			mm.Subject = Asunto;
			mm.Body = Mensaje;
			mm.BodyEncoding = System.Text.Encoding.UTF8;
			mm.IsBodyHtml = false;
			System.Net.Mail.SmtpClient client = new System.Net.Mail.SmtpClient();

			client.Credentials = new System.Net.NetworkCredential(Remite, "<SMTP_PASSWORD>");
			client.Port = Convert.ToInt32(Puerto);
			client.Host = Servidor;
			client.EnableSsl = false;
			try {
				client.Send(mm);
			} catch (System.Net.Mail.SmtpException ex) {
				SysLogger.LogException(ex);
				throw;
			}
		}
	}
}

namespace Com.Alvozo.Comunes.My.Resources
{
	[Microsoft.VisualBasic.HideModuleName()]
	[System.Diagnostics.DebuggerNonUserCode()]
	[System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "2.0.0.0")]
	[Microsoft.VisualBasic.CompilerServices.StandardModule()]
	internal sealed class Resources
	{
		private static System.Resources.ResourceManager resourceMan;
		private static System.Globalization.CultureInfo resourceCulture;
		
		[System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)]
		internal static System.Resources.ResourceManager ResourceManager
		{
			get
			{
				if (object.ReferenceEquals(resourceMan, null))
				{
					System.Resources.ResourceManager temp = new System.Resources.ResourceManager("Com.Alvozo.Comunes.Resources", typeof(Resources).Assembly);
					resourceMan = temp;
				}
				return resourceMan;
			}
		}
		
		[System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)]
		internal static System.Globalization.CultureInfo Culture
		{
			get
			{
				return resourceCulture;
			}
			set
			{
				resourceCulture = value;
			}
		}
	}
}

namespace Com.Alvozo.Comunes.My
{
	[System.Diagnostics.DebuggerNonUserCode()]
	[Microsoft.VisualBasic.CompilerServices.StandardModule()]
	[Microsoft.VisualBasic.HideModuleName()]
	internal sealed class MySettingsProperty
	{
		[System.ComponentModel.Design.HelpKeyword("My.Settings")]
		internal static global::Com.Alvozo.Comunes.My.MySettings Settings
		{
			get
			{
				return global::Com.Alvozo.Comunes.My.MySettings.Default;
			}
		}
	}
}
namespace Com.Alvozo.Comunes
{
	public class SysLogger
	{
		private static string PropiadadNombreUsuario = "NOMBRE_USUARIO";
		private static string PropiedadNombreMaquina = "NOMBRE_MAQUINA";
		private static string PropiedadPantalla = "PANTALLA";
		private static string PropiedadAccion = "ACCION";
		
		private static string PropiedadTiempoInicial = "TIEMPO_INICIAL";
		private static string PropiedadTiempoFinal = "TIEMPO_FINAL";
		private static string PropiedadTiempoEjecucion = "TIEMPO_EJECUCION";
		
		[System.Diagnostics.DebuggerNonUserCode()]
		public SysLogger()
		{
		}
		
		public static void LogAuditoria(string NombreUsuario, string NombreMaquina, string Pantalla, string Accion, DataSet ds = null)
		{
			LogAuditoria(NombreUsuario, NombreMaquina, Pantalla, Accion, false, ds);
		}

		public static void LogAuditoria(string NombreUsuario, string NombreMaquina, string Pantalla, string Accion, bool conCorreo, DataSet ds = null)
		{
			Dictionary<string, object> extendedProperties = new Dictionary<string, object>();
			extendedProperties.Add(PropiadadNombreUsuario, NombreUsuario);
			extendedProperties.Add(PropiedadNombreMaquina, NombreMaquina);
			extendedProperties.Add(PropiedadPantalla, Pantalla);
			extendedProperties.Add(PropiedadAccion, Accion);
			Microsoft.Practices.EnterpriseLibrary.Logging.LogEntry log;
			string res = ObtenerRegistrosComoCadena(ds);
			log = new Microsoft.Practices.EnterpriseLibrary.Logging.LogEntry(res, "Auditoria", Convert.ToInt32(SysLogger.Prioridad.Media), 0, System.Diagnostics.TraceEventType.Information, "", extendedProperties);
			Microsoft.Practices.EnterpriseLibrary.Logging.Logger.Write(log);

			if (conCorreo) {
				log = new Microsoft.Practices.EnterpriseLibrary.Logging.LogEntry("", "Auditoria Correo", Convert.ToInt32(Prioridad.Media), 0, System.Diagnostics.TraceEventType.Information, "", extendedProperties);
				Microsoft.Practices.EnterpriseLibrary.Logging.Logger.Write(log);
			}
		}

		private static string ObtenerRegistrosComoCadena(DataSet ds)
		{
			int cantidadColumnas;
			System.Text.StringBuilder builder = new System.Text.StringBuilder();
			if (!(ds == null)) {
				
				foreach (DataTable dt in ds.Tables) {
					cantidadColumnas = dt.Columns.Count;
					builder.Append("Tabla:");
					builder.Append(dt.TableName);
					builder.Append("::");

					foreach (DataRow fila in dt.Rows) {
						var columnaActual = 0;
						foreach (DataColumn columna in dt.Columns) {
							columnaActual += 1;
							builder.Append(columna.ColumnName);
							builder.Append("=");
							builder.Append(fila[columna]);
							if (columnaActual < cantidadColumnas) {
								builder.Append(",");
							}
						}
						builder.Append(";");
					}
				}
			}
			return builder.ToString();
		}

		public static void LogBaseDatos(string SQLText, DateTime tiempoInicial, DateTime tiempoFinal)
		{
			Dictionary<string, object> extendedProperties = new Dictionary<string, object>();
			TimeSpan diff = tiempoFinal - tiempoInicial;
			extendedProperties.Add(PropiedadTiempoInicial, tiempoInicial);
			extendedProperties.Add(PropiedadTiempoFinal, tiempoFinal);
			extendedProperties.Add(PropiedadTiempoEjecucion, diff);
			Microsoft.Practices.EnterpriseLibrary.Logging.LogEntry log = new Microsoft.Practices.EnterpriseLibrary.Logging.LogEntry(SQLText, "Data Access Events", Convert.ToInt32(Prioridad.Media), 0, System.Diagnostics.TraceEventType.Information, "", extendedProperties);
			Microsoft.Practices.EnterpriseLibrary.Logging.Logger.Write(log);
		}

		
		public static void LogDebug(string mensaje, Prioridad prioridad)
		{
			Microsoft.Practices.EnterpriseLibrary.Logging.LogEntry log = new Microsoft.Practices.EnterpriseLibrary.Logging.LogEntry(mensaje, "Debug", Convert.ToInt32(prioridad), 0, System.Diagnostics.TraceEventType.Information, "", null);
			Microsoft.Practices.EnterpriseLibrary.Logging.Logger.Write(log);
		}
		
		public static void LogException(Exception ex)
		{
			Microsoft.Practices.EnterpriseLibrary.Logging.LogEntry log = new Microsoft.Practices.EnterpriseLibrary.Logging.LogEntry(ex.ToString(), "Errores", Convert.ToInt32(Prioridad.Baja), 0, System.Diagnostics.TraceEventType.Information, "", null);
			Microsoft.Practices.EnterpriseLibrary.Logging.Logger.Write(log);
		}
		public enum Prioridad
		{
			Baja = 1,
			Media = 2,
			Alta = 3
		}
	}
}
