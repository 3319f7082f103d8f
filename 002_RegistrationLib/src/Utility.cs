/*
 * Converts between a 24-character code and a display form of six four-character groups joined by
 * dashes, returning null when the input has the wrong shape.
 */
using System.Text.RegularExpressions;

namespace RegistrationLib
{
    public class Utility
    {
        /// <summary>
        /// For example, "ABCD1234EFGH5678IJKL9012" becomes "ABCD-1234-EFGH-5678-IJKL-9012".
        /// </summary>
        public static string ToVisualFormat(string codeInHexFormat)
        {
            try
            {
                if (codeInHexFormat.Length != RegistrationInfo._KEYLENGTH)
                    return null;

                string s = "";
                for (int i = 0; i < RegistrationInfo._KEYLENGTH; i += 4)
                    s += codeInHexFormat.Substring(i, 4) + "-";
                return s.Substring(0, s.Length - 1);
            }
            catch
            {
            }
            return null;
        }

        /// <summary>
        /// Takes four characters at each step of five and requires a dash just before every group
        /// after the first. A short final group makes Substring throw, which yields null.
        /// </summary>
        public static string ToHexFormat(string codeInVisualFormat)
        {
            try
            {
                string res = "";
                for (int i = 0; i < codeInVisualFormat.Length; i += 5)
                {
                    if (i > 0 && codeInVisualFormat.Substring(i - 1, 1) != "-")
                        return null;
                    res += codeInVisualFormat.Substring(i, 4);
                }

                return Regex.IsMatch(res, "[0-9a-fA-F]")? res: null;
            }
            catch
            {
            }
            return null;
        }
    }
}
