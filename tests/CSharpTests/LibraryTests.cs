/*
 * Checks that key validation rejects an invented dash-separated key and one without dashes, and
 * that the service lookup reports a nonexistent service name as absent.
 */
using Xunit;

public class TCLicenseTests
{
    [Fact]
    public void RefusesAMadeUpKey()
    {
        var license = new TCLicense.TCLicenseHelper();
        Assert.False(license.ValidateKey("4095-4f1a-0000-1c2b-9d3e", "private", "STORE-UID", 16533));
        Assert.False(license.ValidateKey("no dashes", "private", "STORE-UID", 16533));
    }
}

public class DalraZoTests
{
    [Fact]
    public void AMissingServiceIsReportedAsMissing()
    {
        Assert.False(new DalraZo.ServiceHelper().CheckIfServiceExists("MSSQL$NOSUCHSERVICE"));
    }
}
