/* Stand-in for the module's native half (the C++ runtime, MFC, ATL and KERNEL32 functions that the
   mixed module links into itself on Windows), built with cc as libnativehalf.so: the functions
   Module1 calls. new and delete allocate and free; the throwing ones raise a managed exception
   through the callback that Module1 hands over with nativehalf_set_thrower. */
#include <stdint.h>
#include <stdlib.h>

#define E_OUTOFMEMORY ((int32_t)0x8007000E)

typedef void (*thrower_t)(int32_t hr);
static thrower_t thrower;

void nativehalf_set_thrower(thrower_t t) { thrower = t; }

void AfxThrowMemoryException(void) { thrower(E_OUTOFMEMORY); }
void AfxThrowOleException(int32_t hr) { thrower(hr); }
void _com_issue_error(int32_t hr) { thrower(hr); }

void *new(uint64_t size)
{
	void *p = malloc(size ? size : 1);
	if (!p)
		AfxThrowMemoryException();
	return p;
}
void delete(void *p) { free(p); }

/* The native C runtime's exit and the native half's own clean-up: nothing native to end here. */
void _cexit(void) { }
void NativeCleanup(void) { }

/* KERNEL32's pointer encoding (reached through a dllmap): a pointer XORed with a process secret. */
static uintptr_t secret(void) { static uintptr_t s; if (!s) s = ((uintptr_t)&s * 0x9E3779B97F4A7C15u) | 1; return s; }
void *EncodePointer(void *p) { return (void *)((uintptr_t)p ^ secret()); }
void *DecodePointer(void *p) { return (void *)((uintptr_t)p ^ secret()); }
