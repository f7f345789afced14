// Stand-in for CleverComponents InetSuite's Certificate and CertificateStore (not served here),
// as 213 ServiceV2 uses them for the FTP server's TLS certificate: create a self-signed
// certificate, export it to and import it from a PFX file. The certificate is built with
// BouncyCastle (Mono has no CertificateRequest). Own code, written from those callers.
using System;
using System.Collections.Generic;
using System.IO;
using System.Security.Cryptography.X509Certificates;
using Org.BouncyCastle.Asn1.X509;
using Org.BouncyCastle.Crypto;
using Org.BouncyCastle.Crypto.Generators;
using Org.BouncyCastle.Crypto.Operators;
using Org.BouncyCastle.Math;
using Org.BouncyCastle.Pkcs;
using Org.BouncyCastle.Security;
using Org.BouncyCastle.X509;

namespace CleverComponents.InetSuite
{
    /// <summary>A certificate with its private key.</summary>
    public class Certificate
    {
        internal Certificate(X509Certificate2 certificate)
        {
            X509Certificate = certificate;
        }

        internal X509Certificate2 X509Certificate { get; private set; }
    }

    public class CertificateStore
    {
        private readonly List<Certificate> _items = new List<Certificate>();

        public List<Certificate> Items
        {
            get { return _items; }
        }

        /// <summary>A new RSA certificate for CN=<paramref name="subject"/>, valid for a year.
        /// A serial number of 0 or less gets a random one.</summary>
        public Certificate CreateSelfSigned(string subject, int serialNumber)
        {
            SecureRandom random = new SecureRandom();
            RsaKeyPairGenerator keyGenerator = new RsaKeyPairGenerator();
            keyGenerator.Init(new KeyGenerationParameters(random, 2048));
            AsymmetricCipherKeyPair keys = keyGenerator.GenerateKeyPair();

            X509Name name = new X509Name("CN=" + subject);
            X509V3CertificateGenerator generator = new X509V3CertificateGenerator();
            generator.SetSerialNumber(serialNumber > 0 ? BigInteger.ValueOf(serialNumber) : new BigInteger(63, random).Add(BigInteger.One));
            generator.SetIssuerDN(name);
            generator.SetSubjectDN(name);
            generator.SetNotBefore(DateTime.UtcNow.AddDays(-1));
            generator.SetNotAfter(DateTime.UtcNow.AddYears(1));
            generator.SetPublicKey(keys.Public);
            Org.BouncyCastle.X509.X509Certificate certificate = generator.Generate(new Asn1SignatureFactory("SHA256WithRSA", keys.Private, random));

            Pkcs12Store store = new Pkcs12StoreBuilder().Build();
            store.SetKeyEntry(subject, new AsymmetricKeyEntry(keys.Private), new[] { new X509CertificateEntry(certificate) });
            using (MemoryStream pfx = new MemoryStream())
            {
                store.Save(pfx, new char[0], random);
                return new Certificate(new X509Certificate2(pfx.ToArray(), string.Empty, X509KeyStorageFlags.Exportable));
            }
        }

        public void ExportToPFX(Certificate certificate, string fileName, string password)
        {
            File.WriteAllBytes(fileName, certificate.X509Certificate.Export(X509ContentType.Pfx, password));
        }

        /// <summary>Adds the certificate of a PFX file to <see cref="Items"/>.</summary>
        public void ImportFromPFX(string fileName, string password)
        {
            _items.Add(new Certificate(new X509Certificate2(fileName, password, X509KeyStorageFlags.Exportable)));
        }
    }
}
