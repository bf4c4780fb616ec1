using System;

// Creates a storage for each service code (and one unknown code) and prints the result code and the
// client that the storage's handle holds.
internal static unsafe class Program
{
	private static void Main()
	{
		for (int code = 0; code <= 10; code++)
		{
			void* storage;
			int hr = Module1.NxCloudStorageCreate((tagNX_CLOUDSTORAGE)code, &storage);
			object client = storage == null ? null : Module1.GetCloudStorage(&((CNxStorageBase*)storage)->CloudStorage);
			Console.WriteLine("{0,-22} 0x{1:X8} {2}", (tagNX_CLOUDSTORAGE)code, hr, client?.GetType().FullName ?? "(null handle)");
		}
	}
}
