/* Stand-in for evoDll, the native evolution-strategy library that Form1 declares, which cannot be
   had here. A (1,lambda) evolution strategy with self-adapted step sizes: the parent breeds lambda
   offspring, each with its own step sizes (the parent's times one log-normal factor) and its values
   mutated with them; the caller rates the offspring and names the best, which becomes the next
   parent. Offspring are reflected into the bounds. Exports the functions that Form1's Declare lines name. */
#include <math.h>
#include <stdint.h>
#include <stdlib.h>
#include <string.h>
#include <time.h>

#define LAMBDA 10

static int64_t n = 0; /* parameters per individual; 0 while nothing is set */
static double *lower, *upper, *parent_y, *parent_std, *child_y, *child_std;
static int64_t generation = 0;

static double gauss(void)
{
    double u = (rand() + 1.0) / (RAND_MAX + 2.0), v = (rand() + 1.0) / (RAND_MAX + 2.0);
    return sqrt(-2.0 * log(u)) * cos(2.0 * M_PI * v);
}

static double reflect(double y, double lo, double up)
{
    if (y < lo) y = lo + (lo - y);
    if (y > up) y = up - (y - up);
    return y < lo ? lo : (y > up ? up : y);
}

static void breed(void)
{
    double tau = 1.0 / sqrt((double)n);
    for (int k = 0; k < LAMBDA; k++) {
        double factor = exp(tau * gauss());
        for (int64_t i = 0; i < n; i++) {
            double std = parent_std[i] * factor;
            child_std[k * n + i] = std;
            child_y[k * n + i] = reflect(parent_y[i] + std * gauss(), lower[i], upper[i]);
        }
    }
}

void freeDll(void)
{
    free(lower); free(upper); free(parent_y); free(parent_std); free(child_y); free(child_std);
    lower = upper = parent_y = parent_std = child_y = child_std = NULL;
    n = 0;
    generation = 0;
}

/* Takes the parent's values, their bounds and start steps (stepwidth times sw); answers 0 for bad
   input, else breeds generation 1 and answers 1. The parameter names are not needed. */
int32_t set_Startwerte(const double *start, const double *lo, const double *up, const double *stepwidth,
                       const double *sw, char **paramName, int64_t anz)
{
    (void)paramName;
    if (anz < 1) return 0;
    for (int64_t i = 0; i < anz; i++)
        if (lo[i] > up[i] || start[i] < lo[i] || start[i] > up[i]) return 0;
    freeDll();
    static int seeded = 0;
    if (!seeded) { srand((unsigned)time(NULL)); seeded = 1; }
    n = anz;
    lower = malloc(n * sizeof(double)); upper = malloc(n * sizeof(double));
    parent_y = malloc(n * sizeof(double)); parent_std = malloc(n * sizeof(double));
    child_y = malloc(LAMBDA * n * sizeof(double)); child_std = malloc(LAMBDA * n * sizeof(double));
    for (int64_t i = 0; i < n; i++) {
        lower[i] = lo[i]; upper[i] = up[i]; parent_y[i] = start[i];
        parent_std[i] = stepwidth[i] * sw[i];
    }
    generation = 1;
    breed();
    return 1;
}

int32_t get_AnzahlMaximaleNachkommen(void) { return LAMBDA; }

int64_t get_GenerationNummer(void) { return generation; }

/* Copies offspring nummer's values to y; 0 when nothing is set or nummer is out of range. */
int32_t get_Nachkommen_y(double *y, int64_t nummer)
{
    if (n == 0 || nummer < 0 || nummer >= LAMBDA) return 0;
    memcpy(y, child_y + nummer * n, n * sizeof(double));
    return 1;
}

/* The first named offspring becomes the parent; the generation is counted and the next bred. */
int64_t set_BesteNachkommen(const int32_t *besteNachkommen, int32_t anzahl)
{
    if (n == 0 || anzahl < 1 || besteNachkommen[0] < 0 || besteNachkommen[0] >= LAMBDA) return 0;
    memcpy(parent_y, child_y + besteNachkommen[0] * n, n * sizeof(double));
    memcpy(parent_std, child_std + besteNachkommen[0] * n, n * sizeof(double));
    generation++;
    breed();
    return generation;
}
