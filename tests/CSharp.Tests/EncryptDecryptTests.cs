/*
 * Checks that EasyEncrypt hides the text and EasyDecrypt restores it, with the key admin or with
 * none, and that EasyDecrypt returns an empty string for a malformed cipher text or a wrong key.
 */
using Fundraising;
using Xunit;

public class EncryptDecryptTests
{
    private const string Plain = "Pässword with more than one block, 123";

    [Fact]
    public void EasyEncrypt_HidesTheText_AndEasyDecryptGivesItBack()
    {
        string withKey = EncryptDecrypt.EasyEncrypt(Plain, "admin");
        string withoutKey = EncryptDecrypt.EasyEncrypt(Plain);

        Assert.DoesNotContain("with", withKey);
        Assert.Equal(Plain, EncryptDecrypt.EasyDecrypt(withKey, "admin"));
        Assert.Equal(Plain, EncryptDecrypt.EasyDecrypt(withoutKey));
    }

    [Fact]
    public void EasyDecrypt_AnswersEmpty_ForABadCipherTextOrAWrongKey()
    {
        Assert.Equal("", EncryptDecrypt.EasyDecrypt("not a cipher text"));
        Assert.Equal("", EncryptDecrypt.EasyDecrypt(EncryptDecrypt.EasyEncrypt(Plain, "admin"), "someone"));
    }
}
