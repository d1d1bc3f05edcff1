/*
 * Tests the column cipher in Encryption, the SharedEncryption cipher and BL.getNextString's walk
 * through a licence package. Each test builds its own objects and shares no state with the others,
 * and each SharedEncryption instance has keyGenerator and then setupCipher called on it before it
 * is used.
 */
using CALRAZO;
using Xunit;

public class EncryptionTests
{
    [Fact]
    public void ColumnCipherRoundTripsAndIsRepeatable()
    {
        string encrypted = Encryption.Encrypt("s3cret pässword", "key one");
        Assert.NotEqual("s3cret pässword", encrypted);
        // The login procedure compares encrypted passwords, so the same input must give the same output.
        Assert.Equal(encrypted, Encryption.Encrypt("s3cret pässword", "key one"));
        Assert.Equal("s3cret pässword", Encryption.Decrypt(encrypted, "key one"));
        // The same text under a different key gives a different result, so the key takes part in
        // the cipher.
        Assert.NotEqual(encrypted, Encryption.Encrypt("s3cret pässword", "key two"));
    }

    [Fact]
    public void EmptyPasswordsEncryptAndEmptyColumnsDecryptToEmpty()
    {
        Assert.Equal("", Encryption.Decrypt(Encryption.Encrypt("", "k"), "k"));
        // A null column decrypts to an empty string, not to null.
        Assert.Equal("", Encryption.Decrypt(null, "k"));
        Assert.Equal("", Encryption.Decrypt("", "k"));
    }

    [Fact]
    public void SharedCipherDecryptsWhatTheClientEncrypts()
    {
        SharedEncryption client = new SharedEncryption();
        client.keyGenerator();
        client.setupCipher();
        string sent = client.encrypt("job-runner-pw");
        // A second, separately set-up instance decrypts what the first one sent, so the test
        // relies on keyGenerator giving the same key in every instance.
        SharedEncryption console = new SharedEncryption();
        console.keyGenerator();
        console.setupCipher();
        Assert.Equal("job-runner-pw", console.decrypt(sent));
    }
}

public class LicencePackageTests
{
    [Fact]
    public void GetNextStringWalksTheFieldsOfAPackage()
    {
        // The licence package is " | "-separated; the seventh field is the CAL count.
        string package = " | RoboForm,GalraTro | Acme | acme.test | SRV1 | dbhost | JALVIRIO | 25 | ";
        CALRAZO.BL bl = new CALRAZO.BL();
        // start and end are passed by ref, so each call resumes where the last one stopped and
        // returns the next field.
        int start = 0, end = 0;
        string[] fields = new string[7];
        for (int i = 0; i < 7; i++)
        {
            fields[i] = bl.getNextString(package, ref start, ref end);
        }
        // The first field keeps its comma, so commas don't split fields.
        Assert.Equal("RoboForm,GalraTro", fields[0]);
        Assert.Equal("Acme", fields[1]);
        Assert.Equal("25", fields[6]);
    }
}
