// Stand-in for the maker's cloud library (NxCloud), which can't be had: the types the module
// names, with no members beyond those it uses.
namespace NxCloud.Base
{
	public interface ICloudStorage
	{
	}

	public class HttpRequestContext
	{
	}
}

namespace NxCloud.Authentication
{
	public class OAuthWinformsPanel
	{
	}
}

namespace NxCloud.Dropbox
{
	public class Dropbox : Base.ICloudStorage
	{
	}
}

namespace NxCloud.GoogleDrive
{
	public class GoogleDrive : Base.ICloudStorage
	{
	}
}

namespace NxCloud.SkyDrive
{
	public class SkyDrive : Base.ICloudStorage
	{
	}
}

namespace NxCloud.Box
{
	public class BoxDrive : Base.ICloudStorage
	{
	}
}

namespace NxCloud.HiDrive
{
	public class HiDrive : Base.ICloudStorage
	{
	}
}

namespace NxCloud.WebDav
{
	public class WebDav : Base.ICloudStorage
	{
	}
}
