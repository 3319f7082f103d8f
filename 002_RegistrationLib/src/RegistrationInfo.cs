/*
 * Builds a 24-character identifier for the current machine and checks registration codes against
 * request codes. GetMachineUniqueID first returns the contents of a file named rrq in the working
 * directory if it exists. Otherwise it joins the WMI processor IDs and the volume serial of the
 * current drive, each XOR-mixed with a fixed hex string. If neither is available, or it is told to
 * skip them, it uses a SHA-1 digest of the HID class GUID and the hardware profile GUID. A
 * registration code is checked by subtracting the request code character by character in a
 * 36-symbol alphabet, then comparing a checksum of the result with the result's last four
 * characters.
 */
using System;
using System.Runtime.InteropServices;
using System.Management;
using System.Security.Cryptography;
using System.Text;


namespace RegistrationLib
{
	[Guid("7BCA1330-089B-4497-A234-71140151095A")]
	public class RegistrationInfo
	{
		public RegistrationInfo()
		{
		}
		[StructLayout(LayoutKind.Sequential)]
		private class HWProfile
		{
			public int dwDockInfo;
			[MarshalAs(UnmanagedType.ByValTStr, SizeConst=39)] 
			public string szHwProfileGuid;
			[MarshalAs(UnmanagedType.ByValTStr, SizeConst=80)]
			public string szHwProfileName;
		}

		[DllImport("hid.dll")] 
		static extern void HidD_GetHidGuid(ref Guid GUID);

		[DllImport("advapi32.dll", SetLastError=true)] 
		static extern bool GetCurrentHwProfile(IntPtr fProfile);

		public const int _KEYLENGTH= 24;

		/// <summary>
		/// Maps a hex digit to its value 0 to 15, folding lowercase to uppercase first, so 'b'
		/// becomes 'B' and then 11.
		/// </summary>
		private static char HexCharToChar(char c)
		{
			if( c>='0' && c<='9')
				return (char)(c-'0');
			if(c>='a' && c<='z')
				c= (char)(c-'a'+'A');
			return (char)(c-'A'+10);
		}
		private static char CharToHexChar(char c)
		{
			if(c>=0 && c<=9)
				return (char)(c+'0');
			return (char)(c+'A'-10);
		}

		/// <summary>
		/// XORs the digit values at each shared position and copies the longer string's tail
		/// unchanged. For example, "3A" with "1F5" gives 3^1=2 and A^F=5, then the tail, for "255".
		/// An empty A returns B as it is.
		/// </summary>
		private static string XOR2Strings(string A, string B)
		{
			StringBuilder res1= new StringBuilder(A) , res2= new StringBuilder(B);
			StringBuilder res= new StringBuilder(Math.Max(res1.Length, res2.Length));
			for(int i=0;i<Math.Min(res1.Length,res2.Length);++i)
				res.Append( CharToHexChar( (char)(HexCharToChar(res1[i]) ^ HexCharToChar(res2[i])) ));

			if(res1.Length<res2.Length)
				for(int i=res1.Length;i<res2.Length;++i)
					res.Append(res2[i]);
			else
				for(int i=res2.Length;i<res1.Length;++i)
					res.Append(res1[i]);
			return res.ToString();
		}
		/// <summary>
		/// Maps A to Z, in either case, to 0 to 25 and the digits 0 to 9 to 26 to 35.
		/// </summary>
		private static int AZToInt(char c)
		{
			if(c>='0' && c<='9')
				return 26+(c-'0');
			if(c>='a' && c<='z')
				c= (char)(c+'A'-'a');

			return (char)(c-'A');
		}
		/// <summary>
		/// Negative values are raised by 36 until they are non-negative, then reduced mod 36. For
		/// example, -3 becomes 33, which maps to '7'.
		/// </summary>
		private static char AZToChar(int c)
		{
			while(c<0)
				c+=36;
			c%=36;
			if(c>=26)
				return (char)('0'+(c-26));
			return (char)('A'+c);
		}
		/// <summary>
		/// Adds the symbols at each position mod 36 and appends the longer string's tail. For
		/// example, 'Z' (25) plus '2' (28) is 53, which gives 17, or 'R'.
		/// </summary>
		public static string AZStrings(string A, string B)
		{
			StringBuilder res1= new StringBuilder(A) , res2= new StringBuilder(B);
			StringBuilder res= new StringBuilder(Math.Max(res1.Length, res2.Length));
			for(int i=0;i<Math.Min(res1.Length,res2.Length);++i)
				res.Append( AZToChar( (AZToInt(res1[i]) + AZToInt(res2[i])) ));

			if(res1.Length<res2.Length)
				for(int i=res1.Length;i<res2.Length;++i)
					res.Append(res2[i]);
			else
				for(int i=res2.Length;i<res1.Length;++i)
					res.Append(res1[i]);
			return res.ToString();

		}

		/// <summary>
		/// Subtracts B from A at each position. Only A's tail is kept, so for an uppercase A at
		/// least as long as B, AZStringsInverse(AZStrings(A,B),B) gives back A.
		/// </summary>
		private static string AZStringsInverse(string A, string B)
		{
			StringBuilder res1= new StringBuilder(A) , res2= new StringBuilder(B);
			StringBuilder res= new StringBuilder(Math.Max(res1.Length, res2.Length));
			for(int i=0;i<Math.Min(res1.Length,res2.Length);++i)
				res.Append( AZToChar( (AZToInt(res1[i]) - AZToInt(res2[i])) ));

			if(res1.Length>=res2.Length)
				for(int i=res2.Length;i<res1.Length;++i)
					res.Append(res1[i]);
			return res.ToString();
		}

		private static string GetProcUniqueID()
		{
			try
			{
				string uid="";
				ManagementClass mc = new ManagementClass("win32_processor");
				ManagementObjectCollection moc = mc.GetInstances();
				// The first processor's ID is copied unchanged because uid starts empty, and each
				// later ID is XORed into it.
				foreach(ManagementObject mo in moc)
					uid = XOR2Strings(uid, mo.Properties["processorID"].Value.ToString());

				uid= XOR2Strings(uid, "09111980");
				return uid;
			}
			catch
			{
				return null;
			}
		}
		private static string GetHardDriveUniqueID()
		{
			try
			{
				String currDir = System.IO.Directory.GetCurrentDirectory();
				// GetPathRoot yields a root such as "C:\"; removing the backslash leaves "C:", the
				// form a win32_logicaldisk DeviceID takes.
				String pathRoot = System.IO.Path.GetPathRoot(currDir).Replace("\\", "");
				ManagementObject mObject = new ManagementObject("win32_logicaldisk.deviceid=\"" + pathRoot + "\"");
				mObject.Get();
				string ID = XOR2Strings(mObject["VolumeSerialNumber"].ToString(), "19801109");
				return ID;
			}
			catch 
			{
				return null;
			}
		}

		public static string GetMachineUniqueID(bool forceAlternateUniqueMachineId)
		{
			string v;
			v = null;
			return GetMachineUniqueID(forceAlternateUniqueMachineId, v);
		}
		public static string GetMachineUniqueID(bool forceAlternateUniqueMachineId, string v)
		{
			// The relative name resolves against the current directory, and its text is returned
			// without being cut or padded to _KEYLENGTH.
			string fileName= "rrq";
			if(System.IO.File.Exists(fileName))
				return System.IO.File.ReadAllText(fileName);

			string MachineUniqueId="";
			if(!forceAlternateUniqueMachineId)
			{
				string procID= GetProcUniqueID();
				string hardDiskID= GetHardDriveUniqueID();
				if(procID!=null)
					MachineUniqueId+= procID;
				if(hardDiskID!=null)
					MachineUniqueId+= hardDiskID;
			}
			if(MachineUniqueId=="")
			{
				return GetAlternativeMachineUniqueId(v);
			}
			else
			{
				// Longer IDs are truncated to 24 characters. Shorter ones repeat cyclically, so
				// "0123456789" grows to "012345678901234567890123".
				if(MachineUniqueId.Length>=_KEYLENGTH)
					MachineUniqueId=MachineUniqueId.Substring(0,_KEYLENGTH);
				else
				{
					string tmp= MachineUniqueId;
					for(int i=MachineUniqueId.Length;i<_KEYLENGTH;++i)
						MachineUniqueId+= tmp[i%tmp.Length];
				}
				return MachineUniqueId;
			}
		}

		private static string GetAlternativeMachineUniqueId(string v)
		{
			string res=null;
			try
			{
				StringBuilder Identifier = new StringBuilder();

				Guid HidGuid = default(Guid);
				HidD_GetHidGuid(ref HidGuid);

				Identifier.Append(Convert.ToString(HidGuid));

				// Retrieve information about the current hardware profile. 
				IntPtr buffer = Marshal.AllocHGlobal(240+4+2);
				
				HWProfile profile = new HWProfile();
				Marshal.StructureToPtr(profile, buffer, false); 

				if (GetCurrentHwProfile(buffer)) 
				{ 
					// The structure is read back only when the call succeeds; otherwise only the
					// HID GUID is hashed.
					Marshal.PtrToStructure(buffer, profile); 

					Identifier.Append(profile.szHwProfileGuid.Trim(new char[] {'{', '}'}));
				}
				Marshal.FreeHGlobal(buffer);

				SHA1CryptoServiceProvider sha1 = new SHA1CryptoServiceProvider();
				Byte[] bytes = Encoding.Default.GetBytes(Identifier.ToString());
				
				// The digest gives 40 uppercase hex characters with the dashes removed, and the
				// first 24 are kept.
				res = BitConverter.ToString(sha1.ComputeHash(bytes)).Replace("-", null).Substring(0,_KEYLENGTH);
				// Unless v is "1", the 24th character is replaced by v.
				if(v!="1")
					res= res.Substring(0,23)+v;
			}
			catch
			{
			}
			return res;
		}

		/// <summary>
		/// Sums the code's four-character blocks mod 36, starting from "0000". A length that is not
		/// a multiple of 4 makes Substring throw.
		/// </summary>
		public static string GetCRC(string code)
		{
			string crc="0000";
			for(int i=0;i<code.Length;i+=4)
				crc= AZStrings(crc, code.Substring(i,4));
			return crc;
		}

		private static string GetAddedString(string regCode, string reqCode)
		{
			try
			{
				return  AZStringsInverse(regCode, reqCode);
			}
			catch
			{
			}
			return null;
		}

		/// <summary>
		/// Valid when the checksum of everything but the last four characters of regCode minus
		/// reqCode equals those last four. Any exception yields false.
		/// </summary>
		public static bool IsValidRegCode(string regCode, string reqCode)
		{
			try
			{
				string addedString= GetAddedString(regCode, reqCode);
				string code= GetCRC(addedString.Substring(0,addedString.Length-4));
				return code==GetCRC(regCode, reqCode);
			}
			catch
			{
			}
			return false;
		}
		public static string GetCRC(string regCode, string reqCode)
		{
			try
			{
				string addedString= GetAddedString(regCode, reqCode);
				return addedString.Substring(addedString.Length-4, 4);
			}
			catch
			{
			}
			return null;
		}

	}
}
