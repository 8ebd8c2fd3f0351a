/*
 * Checks that two Resource.Xml ids still hold the exact integer values asserted below.
 */
using Prospector.Droid;
using Xunit;

public class ResourceTests
{
    [Fact]
    public void XmlIdsKeepTheValuesAaptWrote()
    {
        Assert.Equal(2131820544, Resource.Xml.image_share_filepaths);
        Assert.Equal(2131820550, Resource.Xml.xamarin_essentials_fileprovider_file_paths);
    }
}
