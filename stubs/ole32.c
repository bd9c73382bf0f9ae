/* Stand-in for Windows' COM activation (ole32.dll), built as libole32.so for Mono on Linux.
 * Module_Copy.Makeショートカットファイル creates the Windows Script Host's shell object by CLSID; under Mono,
 * Activator.CreateInstance of it calls CoCreateInstance and, with no such library, aborts the process.
 * The Windows Script Host is a Windows host program and is not rebuilt here: CoCreateInstance hands back
 * a minimal object (IUnknown only), the first InvokeMember on it throws, and the program takes its own
 * error path (no shortcut is made). */
#include <stdlib.h>

typedef struct Object Object;

typedef struct {
    int (*QueryInterface)(Object *self, const void *iid, void **out);
    unsigned int (*AddRef)(Object *self);
    unsigned int (*Release)(Object *self);
} Vtable;

struct Object {
    const Vtable *vtable;
    unsigned int references;
};

static int query_interface(Object *self, const void *iid, void **out)
{
    (void)iid;
    self->references++;
    *out = self;
    return 0;
}

static unsigned int add_ref(Object *self)
{
    return ++self->references;
}

static unsigned int release(Object *self)
{
    unsigned int left = --self->references;
    if (left == 0)
        free(self);
    return left;
}

static const Vtable vtable = { query_interface, add_ref, release };

int CoCreateInstance(const void *clsid, void *outer, unsigned int context, const void *iid, void **out)
{
    (void)clsid; (void)outer; (void)context; (void)iid;
    Object *object = malloc(sizeof *object);
    if (object == NULL) {
        *out = NULL;
        return (int)0x8007000E; /* E_OUTOFMEMORY */
    }
    object->vtable = &vtable;
    object->references = 1;
    *out = object;
    return 0;
}
