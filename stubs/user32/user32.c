/* Stand-in for the Windows library user32: the four functions that CheckCNTY declares in
 * Module1. Mono loads this as libuser32.so; on the first call it loads the Logger32 stand-in
 * (Logger32.dll beside this file) into the running program through Mono's embedding API, and
 * each function then calls the managed one that Logger32.Host.Start wrote into the table. */
#define _GNU_SOURCE
#include <dlfcn.h>
#include <stdint.h>
#include <string.h>

typedef void *P;
typedef intptr_t (*Call)(intptr_t, intptr_t, intptr_t, intptr_t);
extern P mono_domain_get(void);
extern P mono_domain_assembly_open(P domain, const char *name);
extern P mono_assembly_get_image(P assembly);
extern P mono_class_from_name(P image, const char *name_space, const char *name);
extern P mono_class_get_method_from_name(P klass, const char *name, int param_count);
extern P mono_runtime_invoke(P method, P obj, void **params, P *exc);

static Call table[4];

static Call call(int i) {
    if (!table[0]) {
        Dl_info info;
        char path[4096];
        dladdr((void *)call, &info);
        strcpy(path, info.dli_fname);
        strcpy(strrchr(path, '/') ? strrchr(path, '/') + 1 : path, "Logger32.dll");
        P image = mono_assembly_get_image(mono_domain_assembly_open(mono_domain_get(), path));
        P start = mono_class_get_method_from_name(mono_class_from_name(image, "Logger32", "Host"), "Start", 1);
        P arg = table;
        void *args[] = { &arg };
        mono_runtime_invoke(start, NULL, args, NULL);
    }
    return table[i];
}

intptr_t FindWindowA(intptr_t cls, intptr_t title) { return call(0)(cls, title, 0, 0); }
intptr_t RegisterWindowMessageA(intptr_t name) { return call(1)(name, 0, 0, 0); }
intptr_t PostMessageA(intptr_t h, intptr_t msg, intptr_t w, intptr_t l) { return call(2)(h, msg, w, l); }
intptr_t SendMessageA(intptr_t h, intptr_t msg, intptr_t w, intptr_t l) { return call(3)(h, msg, w, l); }
