/* Stand-in for Windows' driver installer (DIFx, difxapi_x64.dll and difxapi_x86.dll), which this
   machine lacks: only DriverPackageInstallW, the one function the driver forms call. It installs
   nothing: a readable INF (a file with a [Version] section) answers ERROR_SUCCESS with no restart
   needed, anything else ERROR_FILE_NOT_FOUND. The program's config maps both DLL names here. */
#include <stdio.h>
#include <stdint.h>
#include <string.h>
#include <strings.h>

#define ERROR_SUCCESS 0
#define ERROR_FILE_NOT_FOUND 2

/* The path comes as UTF-16 (the Declare is Unicode); fopen takes UTF-8. */
static void utf8(const uint16_t *w, char *s, size_t n)
{
	size_t i = 0;
	for (; *w && i + 4 < n; w++) {
		uint32_t c = *w;
		if (c >= 0xD800 && c < 0xDC00 && w[1] >= 0xDC00 && w[1] < 0xE000)
			c = 0x10000 + ((c - 0xD800) << 10) + (*++w - 0xDC00);
		if (c < 0x80)
			s[i++] = c;
		else if (c < 0x800)
			s[i++] = 0xC0 | c >> 6, s[i++] = 0x80 | (c & 0x3F);
		else if (c < 0x10000)
			s[i++] = 0xE0 | c >> 12, s[i++] = 0x80 | (c >> 6 & 0x3F), s[i++] = 0x80 | (c & 0x3F);
		else
			s[i++] = 0xF0 | c >> 18, s[i++] = 0x80 | (c >> 12 & 0x3F), s[i++] = 0x80 | (c >> 6 & 0x3F), s[i++] = 0x80 | (c & 0x3F);
	}
	s[i] = 0;
}

uint32_t DriverPackageInstallW(const uint16_t *infPath, uint32_t flags, void *installerInfo, int32_t *needReboot)
{
	char path[4096], line[1024];
	uint32_t result = ERROR_FILE_NOT_FOUND;
	FILE *f;

	utf8(infPath, path, sizeof path);
	*needReboot = 0;
	if (!(f = fopen(path, "r")))
		return ERROR_FILE_NOT_FOUND;
	while (fgets(line, sizeof line, f)) {
		char *p = line + strspn(line, " \t");
		if (!strncasecmp(p, "[Version]", 9)) {
			result = ERROR_SUCCESS;
			break;
		}
	}
	fclose(f);
	return result;
}
