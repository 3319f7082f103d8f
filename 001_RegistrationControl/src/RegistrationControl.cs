/*
 * A Windows Forms user control that handles registration for the machine it runs on and keeps its
 * state in one key under HKEY_CURRENT_USER. The constructor shows a request code built from the
 * machine id, and Init unpacks a fixed-width status string from that key into public password and
 * feature fields. Registering stores a code only if RegistrationLib accepts it for the shown
 * request code, and it also stamps a privacy value; IsRegistered needs both. When a valid code is
 * already stored, Load swaps in a terms panel whose Accept button restamps that value, and
 * GetProxy and SetProxy keep optional proxy settings in the same key.
 */
using System;
using System.Drawing;
using System.ComponentModel;
using System.Windows.Forms;
using Microsoft.Win32;
using System.IO;
using System.Net;

namespace RegistrationControl
{
	public class RegistrationControl : System.Windows.Forms.UserControl
	{
		/// <summary>
		/// Path relative to HKEY_CURRENT_USER; every registry read and write in this class uses
		/// this key, and registration splits it at the backslash into a parent and a child so it
		/// can create the child.
		/// </summary>
		private const string _REG_REGISTRY_KEY = "Software\\Gardetro Est S.p.A.";
		private const string _REG_KEY = "regKey";
		private const string _STATUS_KEY = "status";
		private const string _PRIVACY_KEY = "privacy";

		private const string _PROXY_IP_KEY = "proxy_ip";
		private const string _PROXY_PORT_KEY = "proxy_port";

		private const string _PROXY_AUTH_USERNAME_KEY = "proxy_auth_username";
		private const string _PROXY_AUTH_PASSWORD_KEY = "proxy_auth_password";
		private const string _PROXY_AUTH_DOMAIN_KEY = "proxy_auth_domain";

		/// <summary>
		/// Value name read by ForceAlternateMachineUniqueId; a stored 1 or 2 selects the alternate
		/// machine id.
		/// </summary>
		private const string _TWICE = "twice";

		public delegate void SoftwareRegisteredCallback();
		/// <summary>
		/// Invoked after a successful registration and after the terms are accepted; when it is
		/// null a message box is shown instead.
		/// </summary>
		public SoftwareRegisteredCallback softwareRegisteredCallbackVar = null;

		private const string serverAddress = "http://support.roenest.example";

		/// <summary>
		/// Set by Init from the status string; the strings stay empty and the year and edition stay
		/// -1 when no status is stored or the string is too short to reach them.
		/// </summary>
		public string REcalcPers = "";
		public string REcalcPassword = "";
		public string REcalcPricesPassword = "";
		public string REcoveryPassword = "";
		public int REcalcPricesYear = -1;
		public int REcalcPricesEdition = -1;
		public string RenlaZoPers = "";

		/// <summary>
		/// Each flag is true only when its slice of the status string equals a fixed marker, as
		/// read in Init.
		/// </summary>
		public bool REcalcDraws;
		public bool REcalcModPrint;
		public bool REcalcEnableS3512;
		public bool REcalcAllFinsTypes;
		public bool REcalcAllTubesTypes;
		public bool REcalcEnableExperimentalFluids;
		public bool REcalcMOPrices;
		public bool REcalcAutomaticRenew;
		public bool RenlaZoEnablePrices;
		public bool RenlaZoModPrint;
		public bool RecalcCheckInput;
		public bool REcalcEnableS227;
		public bool RenlaZoTechOffice;
		public bool REcalcAbove2000;
		public bool REcalcEnableS4016;
		public bool REcalcEnableS6016;
		public bool REcalcEnableL5016;
		public bool RenlazoFanChoose;
		public bool REcalcEnableS5016;
		public bool REcalcEnableS3516;
		public bool REcalcEnableL3516;
		public bool REcalcEnableMonorecAdvancedConf;
		public bool REcalcTechOffice;
		public bool RenlaZoObsoleteModel;
		public bool REcalcEnableS223;
		public bool RenlaZoRecalcParms;
		public bool RenlaZoList;
		public bool REcalcEnableL3510;
		public bool REcalcEnableL3012_0;
		public bool RenlazoEnableCO2;
		public bool RenlaZoEnableNH3;
		public bool REcalcEnableCO2;
		public bool REcalcEnableNH3;
		public bool RenlaZoINOXTubes;

		private System.ComponentModel.IContainer components = null;
		private System.Windows.Forms.PictureBox picLogo;
		private System.Windows.Forms.Label lblReg;
		private System.Windows.Forms.Label lblRequestCodeString;
		private System.Windows.Forms.Label lblClickHere;
		private System.Windows.Forms.Label lblOr;
		private System.Windows.Forms.Label label1;
		private System.Windows.Forms.Label lblHere;
		private System.Windows.Forms.Label lblRegister;
		private System.Windows.Forms.Label lblHere2;
		private System.Windows.Forms.TextBox txtRegCode;
		private System.Windows.Forms.Label lblOther;
		private System.Windows.Forms.Label lblMail;
		/// <summary>
		/// Public so the host can read the request code; its text is the visual form, and the code
		/// turns it back with ToHexFormat before any check or URL.
		/// </summary>
		public Label lblRequestCode;
		private Panel pnlMain;
		private Panel pnlPrivacy;
		private Label label4;
		private Label label6;
		public Label lblLicenseAgreement;
		private Label lblPrivacy;
		private Button btnAccept;
		private Label label2;
		private Button btnDecline;

		public RegistrationControl()
		{
			// This call is required by the Windows.Forms Designer.
			InitializeComponent();

			// The alternate-id lookup throws when the key is missing; the empty catch leaves
			// forcedAlternate false and twice null, so the default machine id is used.
			string twice = null;
			bool forcedAlternate = false;
			try
			{
				forcedAlternate = ForceAlternateMachineUniqueId(ref twice);
			}
			catch
			{
			}
			this.lblRequestCode.Text = RegistrationLib.Utility.ToVisualFormat(
				RegistrationLib.RegistrationInfo.GetMachineUniqueID(
				forcedAlternate,
				twice));
			Init();
		}

		/// <summary>
		/// Public so the host can reload after SetStatusValue; fields are only overwritten, never
		/// reset, so a missing status leaves their previous values in place.
		/// </summary>
		public void Init()
		{
			string status = GetStatusValue();
			if (status == null)
			{
				return;
			}

			// The offsets assume at least 155 characters; a shorter string makes Substring throw,
			// the catch swallows it, and every field from the failing slice onward keeps its
			// previous value.
			try
			{
				// The first 8 characters are a name, trimmed and lowercased; an all-blank slice is
				// replaced by a fixed default before lowering, so the result is lowercase either
				// way.
				REcalcPers = status.Substring(0, 8).Trim();
				if (REcalcPers == "")
				{
					REcalcPers = "GardetroEst";
				}
				REcalcPers = REcalcPers.ToLower();
				REcalcPassword = status.Substring(8, 14).Trim();
				// Characters 22 to 43 are the first part of this password; characters 137 to 144
				// are appended later and all spaces are then removed, so "AB  " followed by "CD
				// " gives "ABCD".
				REcalcPricesPassword = status.Substring(22, 22).Trim();

				REcalcDraws = ((status.Substring(44, 3) == "SID") ? true : false);
				REcalcModPrint = ((status.Substring(47, 3) == "IRP") ? true : false);
				REcalcEnableS3512 = ((status.Substring(50, 2) == "UU") ? true : false);
				REcalcAllFinsTypes = ((status.Substring(52, 2) == "KX") ? true : false);
				REcalcAllTubesTypes = ((status.Substring(54, 2) == "J2") ? true : false);
				REcalcEnableExperimentalFluids = ((status.Substring(56, 2) == "7K") ? true : false);
				
				REcalcMOPrices = ((status.Substring(60, 2) == "MO") ? true : false);
				REcalcAutomaticRenew = ((status.Substring(62, 2) == "RN") ? true : false);
				RenlaZoEnablePrices = ((status.Substring(64, 3) == "PRI") ? true : false);
				RenlaZoModPrint = ((status.Substring(67, 3) == "MDO") ? true : false);
				RenlaZoPers = status.Substring(70, 8).Trim();
				// The year is 4 characters at 78 and the edition 2 characters at 82; a non-numeric
				// year leaves both at -1, while a non-numeric edition leaves only the edition at
				// -1.
				try
				{
					REcalcPricesYear = int.Parse(status.Substring(78, 4).Trim());
					REcalcPricesEdition = int.Parse(status.Substring(82, 2).Trim());
				}
				catch
				{
				}

				// Unlike the other text slices this one is not trimmed, so its 14 characters keep
				// any padding.
				REcoveryPassword = status.Substring(84, 14);

				RecalcCheckInput = ((status.Substring(98, 3) == "CHK") ? true : false);
				REcalcEnableS227 = ((status.Substring(101, 2) == "XY") ? true : false);
				// The same marker recurs at different offsets (for example "2D" at 103, 113 and
				// 123), so a marker alone does not identify a flag; only its position does.
				RenlaZoTechOffice = ((status.Substring(103, 2) == "2D") ? true : false);
				REcalcAbove2000 = ((status.Substring(105, 2) == "KU") ? true : false);
				REcalcEnableS4016 = ((status.Substring(107, 2) == "OL") ? true : false);
				REcalcEnableS6016 = ((status.Substring(109, 2) == "LO") ? true : false);
				REcalcEnableL5016 = ((status.Substring(111, 2) == "LL") ? true : false);
				RenlazoFanChoose = ((status.Substring(113, 2) == "2D") ? true : false);
				REcalcEnableS5016 = ((status.Substring(115, 2) == "AO") ? true : false);
				REcalcEnableS3516 = ((status.Substring(117, 2) == "BI") ? true : false);
				REcalcEnableL3516 = ((status.Substring(119, 2) == "DI") ? true : false);
				REcalcEnableMonorecAdvancedConf = ((status.Substring(121, 2) == "MR") ? true : false);
				REcalcTechOffice = ((status.Substring(123, 2) == "2D") ? true : false);
				RenlaZoObsoleteModel = ((status.Substring(125, 2) == "IK") ? true : false);
				REcalcEnableS223 = ((status.Substring(127, 2) == "ZF") ? true : false);
				RenlaZoRecalcParms = ((status.Substring(129, 2) == "ZX") ? true : false);
				RenlaZoList = ((status.Substring(131, 2) == "AB") ? true : false);
				REcalcEnableL3510 = ((status.Substring(133, 2) == "AC") ? true : false);
				REcalcEnableL3012_0 = ((status.Substring(135, 2) == "DC") ? true : false);
				REcalcPricesPassword += status.Substring(137, 8);
				REcalcPricesPassword = REcalcPricesPassword.Replace(" ", "");
				RenlazoEnableCO2 = ((status.Substring(145, 2) == "DF") ? true : false);
				RenlaZoEnableNH3 = ((status.Substring(147, 2) == "4F") ? true : false);
				REcalcEnableCO2 = ((status.Substring(149, 2) == "XZ") ? true : false);
				REcalcEnableNH3 = ((status.Substring(151, 2) == "IK") ? true : false);
				RenlaZoINOXTubes = ((status.Substring(153, 2) == "IK") ? true : false);
			}
			catch
			{
			}
		}

		/// <summary>
		/// Overload for callers that need only the flag and not the stored text.
		/// </summary>
		public static bool ForceAlternateMachineUniqueId()
		{
			string twice = null;
			return RegistrationControl.ForceAlternateMachineUniqueId(ref twice);
		}

		/// <summary>
		/// v is assigned the stored text before parsing, so a non-numeric value still comes back in
		/// v while the result stays false; a missing key or value leaves v as passed in. Example:
		/// "2" gives true with v "2", and "3" gives false with v "3".
		/// </summary>
		public static bool ForceAlternateMachineUniqueId(ref string v)
		{
			bool forcedAlternate = false;
			RegistryKey rk = null;
			try
			{
				rk = Registry.CurrentUser.OpenSubKey(_REG_REGISTRY_KEY);
				v = rk.GetValue(_TWICE).ToString();
				int ivalue = int.Parse(v);
				if (ivalue == 1 || ivalue == 2)
				{
					forcedAlternate = true;
				}
			}
			catch
			{
			}
			finally
			{
				// Close failures are ignored so they cannot change the result.
				if (rk != null)
				{
					try
					{
						rk.Close();
					}
					catch
					{
					}
				}
			}
			return forcedAlternate;
		}

		/// <summary>
		/// Returns null when the key or the status value is missing, which Init treats as nothing
		/// to load.
		/// </summary>
		private string GetStatusValue()
		{
			string status = null;
			try
			{
				RegistryKey rk = Registry.CurrentUser.OpenSubKey(_REG_REGISTRY_KEY);
				status = rk.GetValue(_STATUS_KEY).ToString();
				rk.Close();
			}
			catch
			{
			}
			return status;
		}

		/// <summary>
		/// Opens the existing key for writing and does not create it, so on a machine without the
		/// key nothing is stored and no error is raised.
		/// </summary>
		public static string SetStatusValue(string value)
		{
			string status = null;
			try
			{
				RegistryKey rk = Registry.CurrentUser.OpenSubKey(_REG_REGISTRY_KEY, true);
				rk.SetValue(_STATUS_KEY, value);
				rk.Close();
			}
			catch
			{
			}
			return status;
		}

		private void lblHere_Click(object sender, System.EventArgs e)
		{
			try
			{
				// Sends the request code to the server in hex form as a query parameter; a failure
				// to start the browser is ignored.
				System.Diagnostics.Process.Start(serverAddress + "/?reqCode=" + RegistrationLib.Utility.ToHexFormat(
					lblRequestCode.Text));
			}
			catch
			{
			}
		}

		/// <summary>
		/// Selecting all on focus lets a pasted code replace the previous text.
		/// </summary>
		private void txtRegCode_Enter(object sender, System.EventArgs e)
		{
			this.txtRegCode.SelectAll();
		}

		private void lblHere2_Click(object sender, System.EventArgs e)
		{
			// The typed code is checked against the hex request code before anything is written.
			if (RegistrationLib.RegistrationInfo.IsValidRegCode(
				this.txtRegCode.Text, 
				RegistrationLib.Utility.ToHexFormat(lblRequestCode.Text)))
			{
				try
				{
					// Opens the parent key writable and creates the child; its own try keeps a
					// CreateSubKey failure from skipping the reopen that follows.
					RegistryKey rk = Registry.CurrentUser.OpenSubKey(Path.GetDirectoryName(_REG_REGISTRY_KEY), true);
					string subkey = Path.GetFileName(_REG_REGISTRY_KEY);
					try
					{
						rk.CreateSubKey(subkey);
					}
					catch
					{
					}
					rk = rk.OpenSubKey(subkey, true);
					rk.SetValue(_REG_KEY, this.txtRegCode.Text);
					// Stamping privacy here means a fresh registration passes IsRegistered at
					// once; the 18-digit stamp is only ever checked for being non-empty.
					rk.SetValue(_PRIVACY_KEY, DateTime.Now.ToString("yyyyMMddHHmmssffff"));
					try
					{
						rk.Close();
					}
					catch
					{
					}

					// Reloads the feature fields before the host is notified.
					Init();

					if (this.softwareRegisteredCallbackVar == null)
					{
						MessageBox.Show("Software registered");
					}
					else
					{
						this.softwareRegisteredCallbackVar();
					}
				}
				catch
				{
					// Any exception after a valid code, from the registry writes or from the
					// callback, lands here and is shown as an administrator-rights message.
					MessageBox.Show("Please use this software as machine administrator", "Error");
					this.txtRegCode.SelectAll();
					this.txtRegCode.Focus();
				}
			}
			else
			{
				MessageBox.Show("Invalid code");
				this.txtRegCode.SelectAll();
				this.txtRegCode.Focus();
			}
		}

		/// <summary>
		/// Null when the key or value is missing; IsRegisteredWithNotExtraCheck passes that null to
		/// the validator inside its own try.
		/// </summary>
		private string GetRegCode()
		{
			string regCode = null;
			try
			{
				RegistryKey rk = Registry.CurrentUser.OpenSubKey(_REG_REGISTRY_KEY);
				regCode = rk.GetValue(_REG_KEY).ToString();
			}
			catch
			{
			}
			return regCode;
		}

		/// <summary>
		/// True when a privacy value exists and is non-empty; its content is not parsed.
		/// </summary>
		public bool PrivacyAcceptanceIsOk()
		{
			bool result = false;
			try
			{
				RegistryKey rk = Registry.CurrentUser.OpenSubKey(_REG_REGISTRY_KEY);
				result = rk.GetValue(_PRIVACY_KEY).ToString() != "" ? true : false;
				rk.Close();
			}
			catch
			{
			}
			return result;
		}

		/// <summary>
		/// Validates the stored code only, ignoring the privacy stamp; Load uses this to decide
		/// whether to show the terms panel.
		/// </summary>
		public bool IsRegisteredWithNotExtraCheck()
		{
			bool result = false;
			try
			{
				result = RegistrationLib.RegistrationInfo.IsValidRegCode(
					GetRegCode(), RegistrationLib.Utility.ToHexFormat(this.lblRequestCode.Text));
			}
			catch
			{
			}
			return result;
		}

		/// <summary>
		/// The privacy stamp is read only when the stored code is valid; any exception yields
		/// false.
		/// </summary>
		public bool IsRegistered()
		{
			bool result = false;
			try
			{
				result = IsRegisteredWithNotExtraCheck();
				if (result)
				{
					result = PrivacyAcceptanceIsOk();
				}
			}
			catch
			{
			}
			return result;
		}

		private void lblMail_Click(object sender, System.EventArgs e)
		{
			try
			{
				System.Diagnostics.Process.Start("mailto:activation@roenest.example");
			}
			catch
			{
			}
		}

		/// <summary>
		/// Whitespace counts as empty, so a port stored as " " disables the proxy.
		/// </summary>
		private bool NullOrVoid(string s)
		{
			return s == null || s.Trim() == "";
		}

		/// <summary>
		/// Returns null unless both ip and port are stored, non-blank, and the port parses as an
		/// int. A missing user or password selects the default credentials; otherwise a domain is
		/// added only when present, so user and password without a domain build a two-argument
		/// NetworkCredential.
		/// </summary>
		public WebProxy GetProxy()
		{
			WebProxy proxy = null;
			try
			{
				RegistryKey rk = Registry.CurrentUser.OpenSubKey(_REG_REGISTRY_KEY);
				string ip = rk.GetValue(_PROXY_IP_KEY).ToString();
				string port = rk.GetValue(_PROXY_PORT_KEY).ToString();
				if (!NullOrVoid(ip) && !NullOrVoid(port))
				{
					proxy = new WebProxy(ip, int.Parse(port));

					string auth_username = null;
					string auth_password = null;
					string auth_domain = null;
					try
					{
						auth_username = rk.GetValue(_PROXY_AUTH_USERNAME_KEY).ToString();
						auth_password = rk.GetValue(_PROXY_AUTH_PASSWORD_KEY).ToString();
					}
					catch
					{
					}
					// The domain is read in its own try so its absence does not discard the
					// username and password already read.
					try
					{
						auth_domain = rk.GetValue(_PROXY_AUTH_DOMAIN_KEY).ToString();
					}
					catch
					{
					}
					if (NullOrVoid(auth_username) || NullOrVoid(auth_password))
					{
						proxy.Credentials = CredentialCache.DefaultCredentials;
					}
					else
					{
						if (NullOrVoid(auth_domain))
						{
							proxy.Credentials = new NetworkCredential(auth_username, auth_password);
						}
						else
						{
							proxy.Credentials = new NetworkCredential(auth_username, auth_password, auth_domain);
						}
					}
				}
				rk.Close();
			}
			catch
			{
			}
			return proxy;
		}

		/// <summary>
		/// Returns true only when all required steps complete. A blank ip or port removes the proxy
		/// values; otherwise both are written as strings and the credential values are written or
		/// removed to match the arguments, so GetProxy reads back the same choice.
		/// </summary>
		public bool SetProxy(string ip, string port, 
			string auth_username, string auth_password, string auth_domain)
		{
			bool result = false;
			try
			{
				RegistryKey rk = Registry.CurrentUser.OpenSubKey(_REG_REGISTRY_KEY, true);

				if (NullOrVoid(ip) || NullOrVoid(port))
				{
					// Deleting a value that is not present throws, so clearing a proxy that was
					// never set returns false.
					rk.DeleteValue(_PROXY_IP_KEY);
					rk.DeleteValue(_PROXY_PORT_KEY);
					try
					{
						rk.DeleteValue(_PROXY_AUTH_USERNAME_KEY);
						rk.DeleteValue(_PROXY_AUTH_PASSWORD_KEY);
						rk.DeleteValue(_PROXY_AUTH_DOMAIN_KEY);
					}
					catch
					{
					}
				}
				else
				{
					rk.SetValue(_PROXY_IP_KEY, ip, RegistryValueKind.String);
					rk.SetValue(_PROXY_PORT_KEY, port, RegistryValueKind.String);

					if (NullOrVoid(auth_username) || NullOrVoid(auth_password))
					{
						try
						{
							rk.DeleteValue(_PROXY_AUTH_USERNAME_KEY);
							rk.DeleteValue(_PROXY_AUTH_PASSWORD_KEY);
							rk.DeleteValue(_PROXY_AUTH_DOMAIN_KEY);
						}
						catch
						{
						}
					}
					else
					{
						rk.SetValue(_PROXY_AUTH_USERNAME_KEY, auth_username, RegistryValueKind.String);
						rk.SetValue(_PROXY_AUTH_PASSWORD_KEY, auth_password, RegistryValueKind.String);

						if (NullOrVoid(auth_domain))
						{
							try
							{
								rk.DeleteValue(_PROXY_AUTH_DOMAIN_KEY);
							}
							catch
							{
							}
						}
						else
						{
							rk.SetValue(_PROXY_AUTH_DOMAIN_KEY, auth_domain, RegistryValueKind.String);
						}
					}
				}
				rk.Close();
				rk = null;

				result = true;
			}
			catch
			{
			}
			return result;
		}

		/// <summary>
		/// Starts the shell's default handler for the license document; no try surrounds this call.
		/// </summary>
		private void lblLicenseAgreement_Click(object sender, EventArgs e)
		{
			System.Diagnostics.Process.Start("https://support.roenest.example/Doc/LicenseAgreement.rtf");
		}

		private void lblPrivacy_Click(object sender, EventArgs e)
		{
			System.Diagnostics.Process.Start("https://support.roenest.example/Doc/Privacy.rtf");
		}

		/// <summary>
		/// Ends the whole process with exit code 0, not just this control.
		/// </summary>
		private void btnDecline_Click(object sender, EventArgs e)
		{
			Environment.Exit(0);
		}

		/// <summary>
		/// Restamps the privacy value so IsRegistered passes again, then notifies the same callback
		/// used after registration.
		/// </summary>
		private void btnAccept_Click(object sender, EventArgs e)
		{
			try
			{
				RegistryKey rk = Registry.CurrentUser.OpenSubKey(_REG_REGISTRY_KEY, true);
				rk.SetValue(_PRIVACY_KEY, DateTime.Now.ToString("yyyyMMddHHmmssffff"));
				try
				{
					rk.Close();
				}
				catch
				{
				}

				if (this.softwareRegisteredCallbackVar == null)
				{
					MessageBox.Show("Terms accepted");
				}
				else
				{
					this.softwareRegisteredCallbackVar();
				}
			}
			catch
			{
			}
		}

		/// <summary>
		/// When a valid code is stored, the registration panel is hidden and the terms panel, which
		/// the designer places elsewhere, is moved into its position and shown.
		/// </summary>
		private void RegistrationControl_Load(object sender, EventArgs e)
		{
			try
			{
				if (IsRegisteredWithNotExtraCheck())
				{
					pnlMain.Visible = false;
					pnlPrivacy.Location = pnlMain.Location;
					pnlPrivacy.Visible = true;
					PrivacyAcceptanceIsOk();
				}
			}
			catch
			{
			}
		}

		/// <summary>
		/// Disposes the designer container along with the control's own resources.
		/// </summary>
		protected override void Dispose(bool disposing)
		{
			if (disposing)
			{
				if(components != null)
				{
					components.Dispose();
				}
			}
			base.Dispose(disposing);
		}

		#region Component Designer generated code
		/// <summary>
		/// Designer layout: both panels are 460 by 380, pnlPrivacy starts hidden, and only the link
		/// labels, the code box and the two buttons are wired to the handlers above.
		/// </summary>
		private void InitializeComponent()
		{
			System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(RegistrationControl));
			this.picLogo = new System.Windows.Forms.PictureBox();
			this.lblReg = new System.Windows.Forms.Label();
			this.lblRequestCodeString = new System.Windows.Forms.Label();
			this.lblRequestCode = new System.Windows.Forms.Label();
			this.lblClickHere = new System.Windows.Forms.Label();
			this.lblOr = new System.Windows.Forms.Label();
			this.label1 = new System.Windows.Forms.Label();
			this.lblHere = new System.Windows.Forms.Label();
			this.lblRegister = new System.Windows.Forms.Label();
			this.lblHere2 = new System.Windows.Forms.Label();
			this.txtRegCode = new System.Windows.Forms.TextBox();
			this.lblOther = new System.Windows.Forms.Label();
			this.lblMail = new System.Windows.Forms.Label();
			this.pnlMain = new System.Windows.Forms.Panel();
			this.pnlPrivacy = new System.Windows.Forms.Panel();
			this.btnDecline = new System.Windows.Forms.Button();
			this.btnAccept = new System.Windows.Forms.Button();
			this.label2 = new System.Windows.Forms.Label();
			this.label4 = new System.Windows.Forms.Label();
			this.label6 = new System.Windows.Forms.Label();
			this.lblLicenseAgreement = new System.Windows.Forms.Label();
			this.lblPrivacy = new System.Windows.Forms.Label();
			((System.ComponentModel.ISupportInitialize)(this.picLogo)).BeginInit();
			this.pnlMain.SuspendLayout();
			this.pnlPrivacy.SuspendLayout();
			this.SuspendLayout();
			// 
			// picLogo
			// 
			this.picLogo.Image = ((System.Drawing.Image)(resources.GetObject("picLogo.Image")));
			this.picLogo.Location = new System.Drawing.Point(86, 18);
			this.picLogo.Name = "picLogo";
			this.picLogo.Size = new System.Drawing.Size(400, 126);
			this.picLogo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage;
			this.picLogo.TabIndex = 0;
			this.picLogo.TabStop = false;
			// 
			// lblReg
			// 
			this.lblReg.Font = new System.Drawing.Font("Verdana", 12F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((System.Byte)(0)));
			this.lblReg.Location = new System.Drawing.Point(4, 46);
			this.lblReg.Name = "lblReg";
			this.lblReg.Size = new System.Drawing.Size(449, 19);
			this.lblReg.TabIndex = 1;
			this.lblReg.Text = "REGISTRATION NEEDED";
			this.lblReg.TextAlign = System.Drawing.ContentAlignment.MiddleCenter;
			// 
			// lblRequestCodeString
			// 
			this.lblRequestCodeString.Font = new System.Drawing.Font("Verdana", 9.75F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((System.Byte)(0)));
			this.lblRequestCodeString.Location = new System.Drawing.Point(4, 100);
			this.lblRequestCodeString.Name = "lblRequestCodeString";
			this.lblRequestCodeString.Size = new System.Drawing.Size(449, 17);
			this.lblRequestCodeString.TabIndex = 2;
			this.lblRequestCodeString.Text = "Your request code is:";
			this.lblRequestCodeString.TextAlign = System.Drawing.ContentAlignment.MiddleCenter;
			// 
			// lblRequestCode
			// 
			this.lblRequestCode.Font = new System.Drawing.Font("Verdana", 9.75F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((System.Byte)(0)));
			this.lblRequestCode.Location = new System.Drawing.Point(4, 124);
			this.lblRequestCode.Name = "lblRequestCode";
			this.lblRequestCode.Size = new System.Drawing.Size(449, 17);
			this.lblRequestCode.TabIndex = 3;
			this.lblRequestCode.Text = "-";
			this.lblRequestCode.TextAlign = System.Drawing.ContentAlignment.MiddleCenter;
			// 
			// lblClickHere
			// 
			this.lblClickHere.Cursor = System.Windows.Forms.Cursors.Default;
			this.lblClickHere.Font = new System.Drawing.Font("Verdana", 9.75F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((System.Byte)(0)));
			this.lblClickHere.Location = new System.Drawing.Point(4, 149);
			this.lblClickHere.Name = "lblClickHere";
			this.lblClickHere.Size = new System.Drawing.Size(449, 17);
			this.lblClickHere.TabIndex = 4;
			this.lblClickHere.Text = "Click here to get registration code";
			this.lblClickHere.TextAlign = System.Drawing.ContentAlignment.MiddleCenter;
			// 
			// lblOr
			// 
			this.lblOr.Font = new System.Drawing.Font("Verdana", 9.75F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((System.Byte)(0)));
			this.lblOr.Location = new System.Drawing.Point(4, 166);
			this.lblOr.Name = "lblOr";
			this.lblOr.Size = new System.Drawing.Size(449, 17);
			this.lblOr.TabIndex = 5;
			this.lblOr.Text = "or";
			this.lblOr.TextAlign = System.Drawing.ContentAlignment.MiddleCenter;
			// 
			// label1
			// 
			this.label1.Font = new System.Drawing.Font("Verdana", 9.75F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((System.Byte)(0)));
			this.label1.Location = new System.Drawing.Point(4, 183);
			this.label1.Name = "label1";
			this.label1.Size = new System.Drawing.Size(449, 17);
			this.label1.TabIndex = 6;
			this.label1.Text = "insert the registration code";
			this.label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter;
			// 
			// lblHere
			// 
			this.lblHere.Cursor = System.Windows.Forms.Cursors.Hand;
			this.lblHere.Font = new System.Drawing.Font("Verdana", 9.75F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((System.Byte)(0)));
			this.lblHere.ForeColor = System.Drawing.Color.Blue;
			this.lblHere.Location = new System.Drawing.Point(145, 149);
			this.lblHere.Name = "lblHere";
			this.lblHere.Size = new System.Drawing.Size(37, 17);
			this.lblHere.TabIndex = 7;
			this.lblHere.Text = "here";
			this.lblHere.TextAlign = System.Drawing.ContentAlignment.MiddleCenter;
			this.lblHere.Click += new System.EventHandler(this.lblHere_Click);
			// 
			// lblRegister
			// 
			this.lblRegister.Cursor = System.Windows.Forms.Cursors.Default;
			this.lblRegister.Font = new System.Drawing.Font("Verdana", 9.75F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((System.Byte)(0)));
			this.lblRegister.Location = new System.Drawing.Point(1, 241);
			this.lblRegister.Name = "lblRegister";
			this.lblRegister.Size = new System.Drawing.Size(449, 17);
			this.lblRegister.TabIndex = 8;
			this.lblRegister.Text = "and click here to register.";
			this.lblRegister.TextAlign = System.Drawing.ContentAlignment.MiddleCenter;
			// 
			// lblHere2
			// 
			this.lblHere2.Cursor = System.Windows.Forms.Cursors.Hand;
			this.lblHere2.Font = new System.Drawing.Font("Verdana", 9.75F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((System.Byte)(0)));
			this.lblHere2.ForeColor = System.Drawing.Color.Blue;
			this.lblHere2.Location = new System.Drawing.Point(199, 241);
			this.lblHere2.Name = "lblHere2";
			this.lblHere2.Size = new System.Drawing.Size(37, 17);
			this.lblHere2.TabIndex = 9;
			this.lblHere2.Text = "here";
			this.lblHere2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter;
			this.lblHere2.Click += new System.EventHandler(this.lblHere2_Click);
			// 
			// txtRegCode
			// 
			this.txtRegCode.Location = new System.Drawing.Point(16, 206);
			this.txtRegCode.Name = "txtRegCode";
			this.txtRegCode.Size = new System.Drawing.Size(437, 20);
			this.txtRegCode.TabIndex = 10;
			this.txtRegCode.Enter += new System.EventHandler(this.txtRegCode_Enter);
			// 
			// lblOther
			// 
			this.lblOther.Cursor = System.Windows.Forms.Cursors.Default;
			this.lblOther.Font = new System.Drawing.Font("Verdana", 9.75F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((System.Byte)(0)));
			this.lblOther.Location = new System.Drawing.Point(9, 291);
			this.lblOther.Name = "lblOther";
			this.lblOther.Size = new System.Drawing.Size(449, 17);
			this.lblOther.TabIndex = 11;
			this.lblOther.Text = "For other support requests send a mail to activation@roenest.example";
			this.lblOther.TextAlign = System.Drawing.ContentAlignment.MiddleCenter;
			// 
			// lblMail
			// 
			this.lblMail.AutoSize = true;
			this.lblMail.Cursor = System.Windows.Forms.Cursors.Hand;
			this.lblMail.Font = new System.Drawing.Font("Verdana", 9.75F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((System.Byte)(0)));
			this.lblMail.ForeColor = System.Drawing.Color.Blue;
			this.lblMail.Location = new System.Drawing.Point(146, 308);
			this.lblMail.Name = "lblMail";
			this.lblMail.Size = new System.Drawing.Size(169, 16);
			this.lblMail.TabIndex = 12;
			this.lblMail.Text = "activation@roenest.example";
			this.lblMail.TextAlign = System.Drawing.ContentAlignment.MiddleCenter;
			this.lblMail.Click += new System.EventHandler(this.lblMail_Click);
			// 
			// pnlMain
			// 
			this.pnlMain.Controls.Add(this.lblHere2);
			this.pnlMain.Controls.Add(this.lblHere);
			this.pnlMain.Controls.Add(this.lblReg);
			this.pnlMain.Controls.Add(this.lblOther);
			this.pnlMain.Controls.Add(this.lblRequestCodeString);
			this.pnlMain.Controls.Add(this.lblMail);
			this.pnlMain.Controls.Add(this.lblRequestCode);
			this.pnlMain.Controls.Add(this.txtRegCode);
			this.pnlMain.Controls.Add(this.lblClickHere);
			this.pnlMain.Controls.Add(this.lblOr);
			this.pnlMain.Controls.Add(this.lblRegister);
			this.pnlMain.Controls.Add(this.label1);
			this.pnlMain.Location = new System.Drawing.Point(58, 150);
			this.pnlMain.Name = "pnlMain";
			this.pnlMain.Size = new System.Drawing.Size(460, 380);
			this.pnlMain.TabIndex = 13;
			// 
			// pnlPrivacy
			// 
			this.pnlPrivacy.Controls.Add(this.btnDecline);
			this.pnlPrivacy.Controls.Add(this.btnAccept);
			this.pnlPrivacy.Controls.Add(this.label2);
			this.pnlPrivacy.Controls.Add(this.label4);
			this.pnlPrivacy.Controls.Add(this.label6);
			this.pnlPrivacy.Controls.Add(this.lblLicenseAgreement);
			this.pnlPrivacy.Controls.Add(this.lblPrivacy);
			this.pnlPrivacy.Location = new System.Drawing.Point(559, 31);
			this.pnlPrivacy.Name = "pnlPrivacy";
			this.pnlPrivacy.Size = new System.Drawing.Size(460, 380);
			this.pnlPrivacy.TabIndex = 14;
			this.pnlPrivacy.Visible = false;
			// 
			// btnDecline
			// 
			this.btnDecline.BackColor = System.Drawing.Color.White;
			this.btnDecline.Location = new System.Drawing.Point(266, 233);
			this.btnDecline.Name = "btnDecline";
			this.btnDecline.Size = new System.Drawing.Size(127, 53);
			this.btnDecline.TabIndex = 7;
			this.btnDecline.Text = "I do not accept these terms";
			this.btnDecline.UseVisualStyleBackColor = false;
			this.btnDecline.Click += new System.EventHandler(this.btnDecline_Click);
			// 
			// btnAccept
			// 
			this.btnAccept.BackColor = System.Drawing.Color.LightGreen;
			this.btnAccept.Location = new System.Drawing.Point(51, 233);
			this.btnAccept.Name = "btnAccept";
			this.btnAccept.Size = new System.Drawing.Size(127, 53);
			this.btnAccept.TabIndex = 6;
			this.btnAccept.Text = "I have read and accepted all terms";
			this.btnAccept.UseVisualStyleBackColor = false;
			this.btnAccept.Click += new System.EventHandler(this.btnAccept_Click);
			// 
			// label2
			// 
			this.label2.Font = new System.Drawing.Font("Verdana", 9.75F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((System.Byte)(0)));
			this.label2.Location = new System.Drawing.Point(1, 79);
			this.label2.Name = "label2";
			this.label2.Size = new System.Drawing.Size(449, 17);
			this.label2.TabIndex = 5;
			this.label2.Text = "We take care about your data";
			this.label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter;
			// 
			// label4
			// 
			this.label4.Font = new System.Drawing.Font("Verdana", 12F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((System.Byte)(0)));
			this.label4.Location = new System.Drawing.Point(4, 46);
			this.label4.Name = "label4";
			this.label4.Size = new System.Drawing.Size(449, 19);
			this.label4.TabIndex = 1;
			this.label4.Text = "SOFTWARE AND PRIVACY TERMS";
			this.label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter;
			// 
			// label6
			// 
			this.label6.Font = new System.Drawing.Font("Verdana", 9.75F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((System.Byte)(0)));
			this.label6.Location = new System.Drawing.Point(2, 137);
			this.label6.Name = "label6";
			this.label6.Size = new System.Drawing.Size(449, 17);
			this.label6.TabIndex = 2;
			this.label6.Text = "Please read and accept our updated documents:";
			this.label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter;
			// 
			// lblLicenseAgreement
			// 
			this.lblLicenseAgreement.Cursor = System.Windows.Forms.Cursors.Hand;
			this.lblLicenseAgreement.Font = new System.Drawing.Font("Verdana", 9.75F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((System.Byte)(0)));
			this.lblLicenseAgreement.Location = new System.Drawing.Point(2, 161);
			this.lblLicenseAgreement.Name = "lblLicenseAgreement";
			this.lblLicenseAgreement.Size = new System.Drawing.Size(449, 17);
			this.lblLicenseAgreement.TabIndex = 3;
			this.lblLicenseAgreement.Text = "License Agreement";
			this.lblLicenseAgreement.TextAlign = System.Drawing.ContentAlignment.MiddleCenter;
			this.lblLicenseAgreement.Click += new System.EventHandler(this.lblLicenseAgreement_Click);
			// 
			// lblPrivacy
			// 
			this.lblPrivacy.Cursor = System.Windows.Forms.Cursors.Hand;
			this.lblPrivacy.Font = new System.Drawing.Font("Verdana", 9.75F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((System.Byte)(0)));
			this.lblPrivacy.Location = new System.Drawing.Point(2, 186);
			this.lblPrivacy.Name = "lblPrivacy";
			this.lblPrivacy.Size = new System.Drawing.Size(449, 17);
			this.lblPrivacy.TabIndex = 4;
			this.lblPrivacy.Text = "Privacy policy";
			this.lblPrivacy.TextAlign = System.Drawing.ContentAlignment.MiddleCenter;
			this.lblPrivacy.Click += new System.EventHandler(this.lblPrivacy_Click);
			// 
			// RegistrationControl
			// 
			this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
			this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
			this.BackColor = System.Drawing.Color.White;
			this.Controls.Add(this.pnlPrivacy);
			this.Controls.Add(this.pnlMain);
			this.Controls.Add(this.picLogo);
			this.Name = "RegistrationControl";
			this.Size = new System.Drawing.Size(579, 443);
			this.Load += new System.EventHandler(this.RegistrationControl_Load);
			((System.ComponentModel.ISupportInitialize)(this.picLogo)).EndInit();
			this.pnlMain.ResumeLayout(false);
			this.pnlMain.PerformLayout();
			this.pnlPrivacy.ResumeLayout(false);
			this.ResumeLayout(false);

		}
		#endregion
	}
}
