/*
 * Unit tests for the registration library's code formatting, checksum and code checks, machine ID,
 * status-string licence flags and proxy settings. Registry tests run inside RegistryState, which
 * empties the program's key and restores it on dispose. Parallel runs are disabled assembly-wide
 * because the tests share that key and the working directory.
 */
using System;
using System.IO;
using System.Net;
using Xunit;

[assembly: CollectionBehavior(DisableTestParallelization = true)]

namespace RegistrationLib.Tests
{
    public class RegistrationTests
    {
        [Fact]
        public void J3_RegistrationCodes()
        {
            // The round trip needs exactly 24 hex characters, which the visual form splits into
            // six dash-separated groups of four.
            string hex = "ABCD1234EF56ABCD1234EF56";
            string visual = Utility.ToVisualFormat(hex);
            Assert.Equal("ABCD-1234-EF56-ABCD-1234-EF56", visual);
            Assert.Equal(hex, Utility.ToHexFormat(visual));
            Assert.Equal("RTVX", RegistrationInfo.GetCRC("ABCD1234"));
            // A well-formed code that does not match the hex value must return false rather than
            // throw.
            Assert.False(RegistrationInfo.IsValidRegCode("AAAA-BBBB-CCCC-DDDD-EEEE-FFFF", hex));
        }

        /// <summary>
        /// A null input is handled like a wrong length: the formatter returns null.
        /// </summary>
        [Theory]
        [InlineData("ABCD1234")]                   // not 24 characters
        [InlineData(null)]
        public void VisualFormatRefusesOtherLengths(string hex)
        {
            Assert.Null(Utility.ToVisualFormat(hex));
        }

        [Fact]
        public void HexFormatRefusesMissingSeparators()
        {
            // A plus sign in place of the first dash is enough to make the parse return null.
            Assert.Null(Utility.ToHexFormat("ABCD+1234-EF56-ABCD-1234-EF56"));
            Assert.Null(Utility.ToHexFormat(null));
        }

        [Fact]
        public void CodeCheckSurvivesMalformedCodes()
        {
            Assert.False(RegistrationInfo.IsValidRegCode(null, "ABCD1234EF56ABCD1234EF56"));
            Assert.Null(RegistrationInfo.GetCRC(null, "ABCD"));
        }

        [Fact]
        public void MachineIdComesFromTheRrqFile()
        {
            // The file is read from the working directory, so a leftover rrq would spoil the
            // result; finally deletes it even if the assertion fails.
            Assert.False(File.Exists("rrq"));
            File.WriteAllText("rrq", "0123456789ABCDEF01234567");
            try
            {
                Assert.Equal("0123456789ABCDEF01234567", RegistrationInfo.GetMachineUniqueID(false));
            }
            finally
            {
                File.Delete("rrq");
            }
        }

        [Fact]
        public void J4_LicenceFlagsFromStatus()
        {
            // The status is fixed-width: each field sits at a set offset in 160 blanks, written
            // here with put.
            char[] status = new string(' ', 160).ToCharArray();
            Action<int, string> put = (at, text) => text.CopyTo(0, status, at, text.Length);
            put(64, "PRI");
            // Other letters at offsets 67 to 69 are expected to leave RenlaZoModPrint false, while
            // "MDO" there in the next test sets it.
            put(67, "XXX");
            put(70, "brivetec");
            put(78, "2026");
            put(82, "03");
            put(131, "AB");
            using (var registry = new RegistryState())
            {
                registry.Set("status", new string(status));
                var control = new RegistrationControl.RegistrationControl();
                Assert.True(control.RenlaZoEnablePrices);
                Assert.False(control.RenlaZoModPrint);
                Assert.Equal("brivetec", control.RenlaZoPers);
                Assert.Equal(2026, control.REcalcPricesYear);
                Assert.Equal(3, control.REcalcPricesEdition);
                Assert.True(control.RenlaZoList);
                Assert.False(control.RenlaZoObsoleteModel);
                Assert.Equal("gardetroest", control.REcalcPers);
            }
        }

        [Fact]
        public void ShortStatusSetsTheFlagsItReaches()
        {
            using (var registry = new RegistryState())
            {
                // Only 70 characters are stored, so later fields are absent; the flags it covers
                // must still be set and RenlaZoPers left empty.
                registry.Set("status", new string(' ', 64) + "PRIMDO");
                var control = new RegistrationControl.RegistrationControl();
                Assert.True(control.RenlaZoEnablePrices);
                Assert.True(control.RenlaZoModPrint);
                Assert.Equal("", control.RenlaZoPers);
            }
        }

        [Fact]
        public void J4_ProxySettings()
        {
            using (new RegistryState())
            {
                var control = new RegistrationControl.RegistrationControl();
                Assert.Null(control.GetProxy());

                Assert.True(control.SetProxy("localhost", "3128", "user", "secret", "DOMAIN"));
                WebProxy proxy = control.GetProxy();
                Assert.Equal(3128, proxy.Address.Port);
                var credential = (NetworkCredential)proxy.Credentials;
                Assert.Equal("user", credential.UserName);
                Assert.Equal("DOMAIN", credential.Domain);

                // Empty user, password and domain make the proxy use the default credentials.
                Assert.True(control.SetProxy("localhost", "3128", "", "", ""));
                Assert.Same(CredentialCache.DefaultCredentials, control.GetProxy().Credentials);

                // An empty host clears the setting, so GetProxy returns null again.
                Assert.True(control.SetProxy("", "", "", "", ""));
                Assert.Null(control.GetProxy());
            }
        }
    }
}
