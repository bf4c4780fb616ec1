// The module's own types that Module1 uses: its handle slots, its storage objects (native objects
// of 136 bytes, built in place by Module1), the service codes, NxAntiFreeze and AssemblyResolver.
using System;
using System.IO;
using System.Reflection;
using System.Runtime.InteropServices;

// Each slot holds one 64-bit GCHandle value, read and written by Module1's Alloc/Set/Get/To/Free.
internal struct CloudStorageHandle { internal long handle; }    // the storage's NxCloud.Base.ICloudStorage
internal struct AuthPanelHandle { internal long handle; }       // NxCloud.Authentication.OAuthWinformsPanel
internal struct AntiFreezeHandle { internal long handle; }      // NxAntiFreeze
internal struct BoxDriveHandle { internal long handle; }        // NxCloud.Box.BoxDrive
internal struct StorageDelegateHandle { internal long handle; } // CNxStorageBase.delegate_proxy_type
internal struct GoogleDriveHandle { internal long handle; }     // NxCloud.GoogleDrive.GoogleDrive
internal struct HiDriveHandle { internal long handle; }         // NxCloud.HiDrive.HiDrive
internal struct SkyDriveHandle { internal long handle; }        // NxCloud.SkyDrive.SkyDrive
internal struct RegexHandle { internal long handle; }           // System.Text.RegularExpressions.Regex
internal struct DropboxHandle { internal long handle; }         // NxCloud.Dropbox.Dropbox
internal struct WebDavHandle { internal long handle; }          // NxCloud.WebDav.WebDav
internal struct MessageHandle { internal long handle; }         // a message string
internal struct ComPointer { internal long pointer; }           // a COM pointer

internal enum tagNX_CLOUDSTORAGE
{
	NX_CS_DROPBOX,
	NX_CS_GOOGLEDRIVE,
	NX_CS_SKYDRIVE,
	NX_CS_BOXDRIVE,
	NX_CS_HIDRIVE,
	NX_CS_WEBDAV,
	NX_CS_WEBDAV_OWNCLOUD,
	NX_CS_WEBDAV_STRATO,
	NX_CS_WEBDAV_GENERIC,
	NX_CS_MEDIAFIRE
}

// The part every storage starts with: the slot of its cloud client.
internal struct CNxStorageBase
{
	internal CloudStorageHandle CloudStorage;

	// The managed object that forwards the client's events to the native storage.
	internal class delegate_proxy_type
	{
	}
}

[StructLayout(LayoutKind.Sequential, Size = 136)]
internal struct CNxDropbox { internal CNxStorageBase Base; internal DropboxHandle Dropbox; }

[StructLayout(LayoutKind.Sequential, Size = 136)]
internal struct CNxGoogleDrive { internal CNxStorageBase Base; internal GoogleDriveHandle GoogleDrive; }

[StructLayout(LayoutKind.Sequential, Size = 136)]
internal struct CNxSkyDrive { internal CNxStorageBase Base; internal SkyDriveHandle SkyDrive; }

[StructLayout(LayoutKind.Sequential, Size = 136)]
internal struct CNxBoxDrive { internal CNxStorageBase Base; internal BoxDriveHandle BoxDrive; }

[StructLayout(LayoutKind.Sequential, Size = 136)]
internal struct CNxHiDrive { internal CNxStorageBase Base; internal HiDriveHandle HiDrive; }

// One class for the four WebDAV codes; eStorage tells which one it is.
[StructLayout(LayoutKind.Sequential, Size = 136)]
internal struct CNxWebDav { internal CNxStorageBase Base; internal WebDavHandle WebDav; internal tagNX_CLOUDSTORAGE eStorage; }

internal class NxAntiFreeze
{
}

internal static class AssemblyResolver
{
	// Finds an assembly the module depends on in the module's own folder.
	internal static Assembly MyResolveEventHandler(object sender, ResolveEventArgs args)
	{
		string path = Path.Combine(Path.GetDirectoryName(typeof(AssemblyResolver).Assembly.Location), new AssemblyName(args.Name).Name + ".dll");
		return File.Exists(path) ? Assembly.LoadFrom(path) : null;
	}
}
