// Every RegistrationApi call against the refusing licence server stand-in (stubs/LicenceServer,
// running on 127.0.0.1, port from LICENCE_PORT, default 18080) comes back as a refusal.
using System;
using NUnit.Framework;
using PrideTor;

namespace PrideTor.Tests
{
    [TestFixture]
    public class RegistrationApiTests
    {
        const string Refused = "Licence request refused: no licence is registered for these details.";
        /// <summary>
        /// Field initializer: computed once when NUnit builds the fixture, before any SetUp, and
        /// every test sends the same value.
        /// </summary>
        string key = LicenseKey.GetServerBoundSiteKey();

        [SetUp]
        public void PointAtStandIn()
        {
            // Runs before each test, because the RegistrationApi settings are static and tests
            // change them (a token, an unreachable URL); each test starts from the loopback URLs
            // and no token.
            string port = Environment.GetEnvironmentVariable("LICENCE_PORT") ?? "18080";
            RegistrationApi.ApiBaseUrl = "http://127.0.0.1:" + port + "/api";
            RegistrationApi.AuthApiBaseUrl = "http://127.0.0.1:" + port + "/api";
            RegistrationApi.CrmAuthToken = null;
        }

        [Test]
        public void LicenceCallsWithoutTokenAreRefusedAtLogin()
        {
            TxnResp auth = RegistrationApi.GetAuthToken("user", "pw");
            Assert.IsFalse(auth.isSuccess);
            Assert.AreEqual("Invalid user name or password.", auth.txnOutCome);

            // With no token, the licence call is expected to report the login error text, not the
            // server's refusal, so the request ends at the login step.
            var lic = RegistrationApi.GetLicenseByUserID("user", "pw", key, "Mumbai", "XBRL", false, "PC1", "2025-2026");
            Assert.IsFalse(lic.IsSuccess);
            Assert.IsNull(lic.RespObj);
            Assert.AreEqual("Invalid user name or password.", lic.TxnOutcome);

            TxnResp surrender = RegistrationApi.SurrenderLicense("user", "pw", "XBRL", key, "Mumbai", "2025-2026");
            Assert.IsFalse(surrender.isSuccess);
            // A failed login must leave no token behind.
            Assert.IsNull(RegistrationApi.CrmAuthToken);
        }

        [Test]
        public void LicenceCallsWithTokenAreRefusedByTheServer()
        {
            // With a token already set, the calls are expected to pass the login step and get the
            // server's refusal text.
            RegistrationApi.CrmAuthToken = "token";
            var lic = RegistrationApi.GetLicenseByUserID("user", "pw", key, "Mumbai", "XBRL", false, "PC1", "2025-2026");
            Assert.IsFalse(lic.IsSuccess);
            Assert.IsNull(lic.RespObj);
            Assert.AreEqual(Refused, lic.TxnOutcome);

            TxnResp surrender = RegistrationApi.SurrenderLicense("user", "pw", "XBRL", key, "Mumbai", "2025-2026");
            Assert.IsFalse(surrender.isSuccess);
            Assert.AreEqual(Refused, surrender.txnOutCome);
        }

        /// <summary>
        /// Both hosting modes must end in the same refusal.
        /// </summary>
        [TestCase(false)]
        [TestCase(true)]
        public void LicenceByTPCRNIsRefused(bool cloudHosted)
        {
            var lic = RegistrationApi.GetLicenseByTPCRN("TP1", key, "Mumbai", "XBRL", "PC1", "2025-2026", cloudHosted);
            Assert.IsFalse(lic.IsSuccess);
            Assert.IsNull(lic.RespObj);
            Assert.AreEqual(Refused, lic.TxnOutcome);

            var tp = RegistrationApi.GetTPCRNDetailsFromOldCRM("TP1");
            Assert.IsFalse(tp.IsSuccess);
            Assert.IsNull(tp.RespObj);
            Assert.AreEqual(Refused, tp.TxnOutcome);
        }

        [Test]
        public void SiteKeyCheckGetsNoHash()
        {
            // A refused site-key check gives an empty string, not null or an exception.
            Assert.AreEqual("", RegistrationApi.CheckSiteKey("user", "Mumbai", key, "XBRL"));
        }

        [Test]
        public void ServerDownIsAFailureNotALicence()
        {
            // Port 1 on loopback, where no listener is expected: the call must report a connection
            // failure rather than a licence.
            RegistrationApi.ApiBaseUrl = "http://127.0.0.1:1/api";
            var tp = RegistrationApi.GetTPCRNDetailsFromOldCRM("TP1");
            Assert.IsFalse(tp.IsSuccess);
            StringAssert.StartsWith("Failed to get Response.", tp.TxnOutcome);
        }
    }
}
