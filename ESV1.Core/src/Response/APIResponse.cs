using System.Text.Json;

namespace ESV1.Core.Response;

/// <summary>
/// Holds the server's raw answer text together with its status.
/// </summary>
public class APIResponse
{

	/// <summary>
	/// Antwort vom Server
	/// </summary>
	public string Result { get; set; }

	/// <summary>
	/// Status vom Response
	/// </summary>
	public ResponseStatus Status { get; set; }
}
